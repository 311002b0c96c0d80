' Edits, reads and writes the configuration of a USB-attached transmitter and shows its live
' readings. The form and its editor fields are filled from the shared Economy_DIN_Comms arrays and
' ECODIN_PROFILE_CONFIG. config_to_editor copies those arrays into the controls, and
' editorToconfig copies the controls back before a write. Timer1 polls for the device on each tick
' and turns the toolbar on or off to match. The read, write, load and scan handlers stop Timer1
' while they run and restart it afterwards, so the poll never runs in the middle of a transfer.
' The shared connection flag makes sure the "read device?" prompt appears only once per
' connection.
Imports System.Threading

Partial Public Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form

    Private Sub VALNOTRA1400VI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the ground-loop alert setting is False, a modal warning is shown first. Timer1 is
        ' stopped beforehand so that device polling cannot tick while the dialog is open. The
        ' product code is stored in settings before the dialog opens.
        If (My.Settings.VALNOTRA1605TCAlert = False) Then
            Timer1.Enabled = False
            My.Settings.groundloopwarningproductcode = "VALNOTRA1605TC"
            loading = True
            Dim groundloop As New VALNOTRA1605GroundLoopWarning()
            Call groundloop.ShowDialog()
        End If
        Timer1.Enabled = True
        If (HELP_ON = True) Then
            Me.Help.Visible = True
        Else
            Me.Help.Visible = False
        End If
        ' Without calibration, the calibration control is hidden and the form is shrunk to 889 by
        ' 550 pixels.
        If (CALIBRATION_ON = False) Then
            Me.Calibration.Visible = False
            Me.Size = New Size(889, 550)
        Else
            Me.Calibration.Visible = True
        End If
        Panelcal.Visible = False
        Me.Text = (VALNOTRA1400VI_MODEL & " " & VALNOTRA1400VI_TITLE)
        Dim tool_tip_object As New ToolTip()
        Warning.Visible = True
        tool_tip_object.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        tool_tip_object.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        tool_tip_object.SetToolTip(Me.LowRangeOut1, "Select or enter low range temperature/process value for 4mA output")
        tool_tip_object.SetToolTip(Me.HighRangeOut1, "Select or enter high range temperature/process value for 20mA output")
        tool_tip_object.SetToolTip(Me.ErrorOutSignal_1, "Select mA signal  for  error state")
        tool_tip_object.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Me.ScanRate.Value = 1
        ' loading stays True while the controls are reset, and is cleared just before
        ' DefaultToEditor fills them.
        loading = True
        Me.Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' Read and write start disabled, and live data and scan start hidden. Timer1_Tick enables
        ' them once it detects the device.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        Me.ReadLiveData.Enabled = False
        Me.ReadLiveData.Visible = False
        Me.ToolStripButtonScan.Visible = False
        Me.ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        Warning.Visible = False
        tool_tip_object.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Me.ScanRate.Value = 1
        tool_tip_object.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Me.ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Me.ScanRate.Value = 1
        Me.ToolStripButtonScan.Visible = False
        PanelOutputRange_1.Visible = True
        loading = False
        ' The defaults are loaded last, so the editor shows them until a device or a saved file is
        ' read.
        DefaultToEditor()


    End Sub

    Public Sub DefaultToEditor()
        Dim fold As New specialfolder
        ' Default values are mapped to controls by config_to_editor. For example, float(1)=0 and
        ' float(2)=20 give MinSignal 0 and MaxSignal 20. float(3)=0 and float(4)=100 give a
        ' process range of 0 to 100. float(9)=21.5 becomes ErrorOutSignal_1.
        Economy_DIN_Comms.ecodin_float(0) = 0
        Economy_DIN_Comms.ecodin_float(1) = 0
        Economy_DIN_Comms.ecodin_float(2) = 20
        Economy_DIN_Comms.ecodin_float(3) = 0
        Economy_DIN_Comms.ecodin_float(4) = 100
        Economy_DIN_Comms.ecodin_float(5) = 0
        Economy_DIN_Comms.ecodin_float(6) = 100
        Economy_DIN_Comms.ecodin_float(7) = 0
        Economy_DIN_Comms.ecodin_float(8) = 100
        Economy_DIN_Comms.ecodin_float(9) = 21.5
        Economy_DIN_Comms.ecodin_float(10) = 12
        Economy_DIN_Comms.ecodin_float(11) = 21.5
        Economy_DIN_Comms.ecodin_float(12) = 12
        Economy_DIN_Comms.ecodin_float(13) = 0
        Economy_DIN_Comms.ecodin_float(14) = 0
        Economy_DIN_Comms.ecodin_float(15) = 0
        Economy_DIN_Comms.ecodin_int(0) = 0
        Economy_DIN_Comms.ecodin_int(1) = 0
        Economy_DIN_Comms.ecodin_int(2) = 0
        Economy_DIN_Comms.ecodin_int(3) = 0
        Economy_DIN_Comms.ecodin_int(4) = 0
        Economy_DIN_Comms.ecodin_int(5) = 0
        Economy_DIN_Comms.ecodin_int(6) = 0
        Economy_DIN_Comms.ecodin_int(7) = 0
        Economy_DIN_Comms.ecodin_int(8) = 0
        Economy_DIN_Comms.ecodin_int(9) = 0
        Economy_DIN_Comms.ecodin_int(10) = 0
        Economy_DIN_Comms.ecodin_int(11) = 0
        Economy_DIN_Comms.ecodin_int(12) = 0
        Economy_DIN_Comms.ecodin_int(13) = 0
        Economy_DIN_Comms.ecodin_int(14) = 0
        Economy_DIN_Comms.ecodin_int(15) = 0
        ' The placeholder tag is shown unchanged in tag_label by config_to_editor.
        Economy_DIN_Comms.ecodin_tag_number = "************************"
        ECODIN_PROFILE_CONFIG.fp(0) = -1     'can be used inthe futureto store process values
        ECODIN_PROFILE_CONFIG.fp(1) = -5     'store process units
        ECODIN_PROFILE_CONFIG.fp(2) = 0       ' no of points in profile
        ECODIN_PROFILE_CONFIG.fp(3) = 0       'profile units
        ECODIN_PROFILE_CONFIG.fp(4) = 20      'y1   20 x1
        ECODIN_PROFILE_CONFIG.fp(5) = 100      'y2
        ECODIN_PROFILE_CONFIG.fp(6) = 21      'x1 20
        ECODIN_PROFILE_CONFIG.fp(7) = 105     ' x2

        ' fp(8) to fp(43) are zeroed here. editorToconfig later clears fp(0) to fp(47), so fp must
        ' hold at least 48 entries.
        For i As Integer = 8 To 43            'will contain processvalue and value in profile units 
            ECODIN_PROFILE_CONFIG.fp(i) = 0

        Next
        'default process config up to 20 values
        ECODIN_PROFILE_CONFIG.config_input_byte(0) = 0    ' signal smart display signal config
        ECODIN_PROFILE_CONFIG.config_input_byte(1) = 0    ' preset flag
        ' This pair count decides how many DataGridProfile rows editorToconfig reads. It is also
        ' passed to VALNOTRA1600_min_process and VALNOTRA1600_max_process.
        ECODIN_PROFILE_CONFIG.config_input_byte(2) = 4    ' how many  valid input/output pairs are valid in profile
        ECODIN_PROFILE_CONFIG.config_input_byte(3) = 0    'unused at the moment
        ECODIN_PROFILE_CONFIG.config_input_float(0) = -1   ' min signal
        ECODIN_PROFILE_CONFIG.config_input_float(1) = 21   ' max signal
        ECODIN_PROFILE_CONFIG.config_input_float(2) = -5   'min process
        ECODIN_PROFILE_CONFIG.config_input_float(3) = 105   'max process
        my_process_units = "**********"                    ' not really used any more in economy
        my_profile_units = "**********"
        ECODIN_PROFILE_CONFIG.units = my_profile_units.TrimEnd
        ' in_min and in_max take the signal limits just set, -1 and 21.
        in_min = ECODIN_PROFILE_CONFIG.config_input_float(0)
        in_max = ECODIN_PROFILE_CONFIG.config_input_float(1)
        Me.Cursor = Cursors.Default

        ' The process limits are kept as formatted strings. For example, -5 becomes "-5.000" and
        ' 105 becomes "105.000". They are set before the process grid is drawn.
        min_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(2), "###0.000")
        max_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(3), "###0.000")
        Call Draw_X_Y_Grid1()                             'draw process grid
        config_to_editor()


    End Sub
    ''' <summary>
    ''' Shows VALNOTRA1700_PROCESS values: the electrical signal to three decimals and the process
    ''' variable to one decimal.
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSignal.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")


    End Sub

    ''' <summary>
    ''' Timer1 stops itself for the whole check, so a slow device query or an open message box
    ''' cannot let another tick start. It is re-enabled on the last line whichever branch ran.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim answer As String
        Timer1.Enabled = False                                      'stop timer
        If (USB_FTDI.IsDeviceConnected("VALNOTRA1400VI") = FT_ERRORS.FT_OK) Then
            dserial = "VALNOTRA1400VI"                           'check theres a device connected 
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            Me.ReadLiveData.Enabled = True
            Me.ReadLiveData.Visible = True
            Me.ToolStripButtonScan.Visible = True
            Me.ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' While a device is present, this blocks the UI thread for 200 ms on every tick.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection is False only after a tick that found no device. So the prompt appears
            ' once per plug-in; later ticks only keep the flag True. Answering No leaves "SYNC
            ' DEVICE" showing.
            If (connection = False) Then
                answer = MsgBox("New device connected, read device ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If (answer = vbNo) Then
                    Warning.Visible = True
                    Warning.Text = "SYNC DEVICE"
                Else
                    Me.Cursor = Cursors.WaitCursor

                    ' The read handler is called directly. It ignores its sender, and it restarts
                    ' Timer1 itself before this tick does the same again.
                    Call ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = True                                           'flag connection so we dont read device multiple times
            Else
                connection = True
            End If
        Else
            ' With no device, dserial is set to "NO_DEVICE" and the port is closed. Clearing
            ' connection makes the next detected device trigger the read prompt again.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            Me.ReadLiveData.Enabled = False
            Me.ReadLiveData.Visible = False
            Me.ToolStripButtonScan.Visible = False
            Me.ToolStripButtonScan.Enabled = False
            Panel3.Visible = False
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Close_Port()
        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' crash_flag is never set, so the block at L1 runs only by a jump. That jump comes from an
    ''' error raised after On Error, or from a GoTo after a failed status. Either way it reports the
    ''' failure, restarts Timer1 and exits before the editor is touched.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim crash_flag As Boolean

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ExitCal.Focus()
        On Error GoTo L1
        Call clear_process_data()
        If (crash_flag) Then
L1:
            MsgBox("error reading data")               'error reading data
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Refresh()
        ' The sensor and profile block at &HE000 is read first, then the units block at &HE240.
        ' After each call the shared ftStatus is checked. Only when both succeed are the arrays
        ' copied into the editor and a live reading taken.
        Call Command_READ_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000)
        If (ftStatus = FT_ERRORS.FT_OK) Then
            Call Command_READ_ECODIN_DATA_UNITS(dserial, 1, &HE240)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                Call config_to_editor()
                Call ReadLiveData_Click(1, Nothing)
            Else
                GoTo L1
            End If

        Else
            GoTo L1
        End If


        ' Hiding Warning marks the editor as matching the device. config_to_editor shows it again
        ' on the next file load.
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the editor into the shared arrays and sends them. The units block at &amp;HE240 goes
    ''' first, then the profile block at &amp;HE000. Each FT_ERRORS result must be FT_OK before the
    ''' next call. Any failed status, or any error raised in editorToconfig or a command, jumps to
    ''' L1. There Warning stays visible because the device no longer matches the editor.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        ExitCal.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        Call clear_process_data()
        Call editorToconfig()
        Dim writeout As FT_ERRORS
        writeout = Command_SET_ECODIN_DATA_UNITS(dserial, 1, &HE240)
        If (writeout = FT_ERRORS.FT_OK) Then
            writeout = Command_SET_ECODIN_DATA_UNITS(dserial, 1, &HE240)
            If (writeout = FT_ERRORS.FT_OK) Then
                writeout = Command_WRITE_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000)
                If (writeout = FT_ERRORS.FT_OK) Then
                Else
                    GoTo L1
                End If
            Else
                GoTo L1
            End If

        Else
            GoTo L1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")           'updated in economy senior
        ' Exit Sub keeps the success path from falling through into the error report at L1.
        Exit Sub
L1:
        MsgBox("error loading data") 'datacorrupt
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Returns False both when Command_READ_CONFIG gives FT_OK and when it gives another status; in
    ''' the second case it first shows a message and closes the port. It returns True only when an
    ''' error is raised during the read.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim status As FT_ERRORS
        On Error GoTo L0
        status = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If (status = FT_ERRORS.FT_OK) Then
            Return False
        Else
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            Close_Port()
            Exit Function
        End If
L0:
        MessageBox.Show("Error  reading device")
        Close_Port()

        Return True

    End Function
    ''' <summary>
    ''' Pushes ecodin_int, ecodin_float and the tag into the editor controls. It returns False on
    ''' success. On any error it shows a message, closes the port and returns True.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo L0
        Cb0SignalSelect.SelectedIndex = ecodin_int(0)
        ' range_for_signal runs right after the signal type is selected, before the range values
        ' below are loaded.
        Call range_for_signal()
        ' A value of 1 in ecodin_int(1) selects preset mode. The preset value is shown in place of
        ' the signal-range panel. editorToconfig sets the same flag from PresetInput.
        If (ecodin_int(1) = 1) Then
            PresetValue.Visible = True
            PanelSignalSet.Visible = False
            PresetInput.Checked = True
        Else
            PresetValue.Visible = False
            PanelSignalSet.Visible = True
            PresetInput.Checked = False
        End If
        ' ecodin_int(2) and ecodin_int(5) are forced to 0 on every load, whatever the device or
        ' file held.
        ecodin_int(2) = 0
        CboOut_1_source.SelectedIndex = ecodin_int(3)
        CboOut_2_source.SelectedIndex = ecodin_int(4)
        ecodin_int(5) = 0

        CboButtons.SelectedIndex = ecodin_int(8)
        ' Values are first formatted to three decimals and then assigned. For example, 21.5
        ' becomes "21.500", which is converted back when stored in Value. Indices 11 to 14 are
        ' assigned without formatting.
        Preset_signal_value.Value = Format(ecodin_float(0), "#0.000")

        MinSignal.Value = Format(ecodin_float(1), "#0.000")
        MaxSignal.Value = Format(ecodin_float(2), "#0.000")
        LowProcess.Value = Format(ecodin_float(3), "#0.000")
        HighProcess.Value = Format(ecodin_float(4), "#0.000")

        LowRangeOut1.Value = Format(ecodin_float(5), "#0.000")
        HighRangeOut1.Value = Format(ecodin_float(6), "#0.000")
        LowRangeOut2.Value = Format(ecodin_float(7), "#0.000")
        HighRangeOut2.Value = Format(ecodin_float(8), "#0.000")
        ErrorOutSignal_1.Value = Format(ecodin_float(9), "#0.000")
        ErrorOutSignal_2.Value = Format(ecodin_float(10), "#0.000")
        min_signal_profile.Value = ecodin_float(11)
        Max_signal_profile.Value = ecodin_float(12)
        Min_PV_profile.Value = ecodin_float(13)
        Max_PV_profile.Value = ecodin_float(14)


        tag_label.Text = ecodin_tag_number
        CboButtons.SelectedIndex = ecodin_int(8)
        Warning.Visible = True
        Return False
L0:
        MessageBox.Show("Error  reading config")
        Close_Port()
        Return True

    End Function


    ''' <summary>
    ''' The reverse of config_to_editor: controls go into ecodin_int and ecodin_float, and indices
    ''' 2, 5, 6 and 7 are set to 0. It has no handler of its own, so an error here goes to the
    ''' caller's On Error target. The write handler's L1 catches it there.
    ''' </summary>
    Function editorToconfig() As Boolean
        Dim ix_marker As Decimal
        Dim iy_marker As Decimal
        ecodin_int(0) = Cb0SignalSelect.SelectedIndex
        If (PresetInput.Checked) Then
            PresetValue.Visible = True
            PanelSignalSet.Visible = False
            ecodin_int(1) = 1
        Else
            PresetValue.Visible = False
            PanelSignalSet.Visible = True
            ecodin_int(1) = 0
        End If
        ecodin_int(2) = 0
        ecodin_int(3) = CboOut_1_source.SelectedIndex       'output_1_source, this is ro and it should always point to PV
        ecodin_int(4) = CboOut_2_source.SelectedIndex                'output_1_src, this is ro and it should always point to SSV
        ecodin_int(5) = 0

        ecodin_int(6) = 0
        ecodin_int(7) = 0
        ecodin_int(8) = CboButtons.SelectedIndex

        ecodin_float(0) = Preset_signal_value.Value
        ecodin_float(1) = MinSignal.Value
        ecodin_float(2) = MaxSignal.Value
        ecodin_float(3) = LowProcess.Value
        ecodin_float(4) = HighProcess.Value

        ecodin_float(5) = LowRangeOut1.Value
        ecodin_float(6) = HighRangeOut1.Value
        ecodin_float(7) = LowRangeOut2.Value
        ecodin_float(8) = HighRangeOut2.Value
        ecodin_float(9) = ErrorOutSignal_1.Value
        ecodin_float(10) = ErrorOutSignal_2.Value
        ecodin_float(11) = min_signal_profile.Value
        ecodin_float(12) = Max_signal_profile.Value
        ecodin_float(13) = Min_PV_profile.Value
        ecodin_float(14) = Max_PV_profile.Value
        ecodin_tag_number = tag_label.Text
        ' fp(0) to fp(47) are cleared first, so no pair left from an earlier, longer profile
        ' survives.
        For i As Integer = 0 To 47
            ECODIN_PROFILE_CONFIG.fp(i) = 0          'clear profile details

        Next
        Dim counter As Byte = 0                 '8 bit floats
        ' Row i fills fp(2i) with x and fp(2i+1) with y. With the default count of 4, rows 0 to 3
        ' fill fp(0) to fp(7). The grid must hold at least that many rows, or Rows(i) raises an
        ' error.
        For i As Integer = 0 To ECODIN_PROFILE_CONFIG.config_input_byte(2) - 1
            ix_marker = DataGridProfile.Rows(i).Cells(0).Value
            iy_marker = DataGridProfile.Rows(i).Cells(1).Value
            ECODIN_PROFILE_CONFIG.fp(counter) = ix_marker
            ECODIN_PROFILE_CONFIG.fp(counter + 1) = iy_marker
            counter = counter + 2

        Next
        ' The process limits are derived from the profile pairs just stored. They are written into
        ' config_input_float(2) and (3), so the device receives limits that match the profile.
        min_process = VALNOTRA1600_min_process(ECODIN_PROFILE_CONFIG.config_input_byte(2))
        max_process = VALNOTRA1600_max_process(ECODIN_PROFILE_CONFIG.config_input_byte(2))
        ECODIN_PROFILE_CONFIG.config_input_float(2) = min_process
        ECODIN_PROFILE_CONFIG.config_input_float(3) = max_process
        ECODIN_PROFILE_CONFIG.config_input_byte(0) = 0    ' signal smart display signal config
        Return False
    End Function



    ''' <summary>
    ''' Loads a saved configuration for this model through get_VALNOTRA1605tc_xml, then shows it
    ''' with config_to_editor. Warning is shown because the loaded values may differ from the
    ''' device.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call get_VALNOTRA1605tc_xml(True, VALNOTRA1400VI_MODEL)
        Call config_to_editor()
        Me.Cursor = Cursors.Default
        Me.Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads one block of process values. Each reading is shown with its unit and kept as a string
    ''' for the logger. Index 0 holds the ADC counts. Index 1 is the input signal, in mA when
    ''' ecodin_int(0) is 0 and in V otherwise. Indices 2 and 3 are the process and profile values.
    ''' Indices 4 and 5 are the output percentages, 6 and 7 the output currents, and 8 to 10 the raw
    ''' signals.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim readout As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor
        readout = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)
        ' A failed status or a raised error goes to L0. That restarts Timer1 and returns without
        ' logging, so EventCount advances only on successful reads.
        If (readout = FT_ERRORS.FT_OK) Then
            ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            If (ecodin_int(0) = 0) Then
                ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " " & "mA"
            Else
                ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " " & "V"
            End If

            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")


            ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.000") & " " & my_process_units
            ' Labels show three decimals, but some logged values use fewer. For example, a process
            ' value of 12.34 shows as "12.340" and is logged as "12.3".
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")
            Profile_data.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.000") & " " & my_profile_units.TrimEnd
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.0")
            ' Percentages use two decimals. For example, 45.678 is shown as "45.68 %".
            percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00") & " " & "%"
            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00")
            percent_out_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00") & " " & "%"
            Data_6 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00")
            mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " " & "mA"
            Data_5 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000")

            mAOUT_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000") & " " & "mA"
            Data_8 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000")
            mA_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(8), "###0.000") & " " & "mA"
            _20V_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(9), "###0.000") & " " & "V"
            _50V_signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(10), "###0.000") & " " & "V"

            ' The current EventCount is passed as the record number, then EventCount is advanced.
            ' Successive successful reads are therefore logged as 0, 1, 2 and so on from whatever
            ' value it held.
            Call Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1400VI_MODEL, Supplier_Name)
            EventCount = EventCount + 1

        Else
L0:
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only opens the monitor panel in its ready state. Record is shown and Halt is hidden, with a
    ''' red record image on the scan button. It does not start Timerscan itself.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        Dim scan_col As Color
        Me.Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub

End Class
