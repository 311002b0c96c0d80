' Drives the form's toolbar and calibration panel for a USB device: reading and writing the
' configuration, reading live process values, logging timed scans, and reading, saving, loading
' and writing calibration points. The form keeps two copies of the settings, the editor controls
' and the configuration globals, and moves values between them with EditorToConfig, ConfigToEditor
' and DefaultToEditor before sending, after loading or on a factory reset. Every device exchange
' sets BLOCK_ADDRESS and raises USB_Busy before calling read_data, write_config_VALNOTRA160,
' write_preset or write_cal, and the timed scan checks USB_Busy so it does not start over a
' transfer in progress. ToolStripWarning acts as an out-of-sync marker: edits and file loads show
' it, a successful read or write hides it, and showing it starts Timer5's blinking icon.
Imports System.Threading
Imports System.Math
Imports System.Windows.Forms.VisualStyleElement
Imports System.Drawing.Text
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms


Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form

#Region "Read Write Operations"

    ''' <summary>
    ''' Reads the configuration block (BLOCK_ADDRESS 1) from the device. Any use of the returned
    ''' bytes happens inside read_data, not here, and the warning is hidden without checking how the
    ''' read ended.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor

        ' USB_Timeout only advances its call counter here. USB_Busy is then raised unconditionally
        ' for this transfer.
        USB_Timeout()
        USB_Busy = True

        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        read_data(1, 0, 1, 2, 0, VendorID, ProductID) ' read data from the usb device            

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub

    ''' <summary>
    ''' Sends the editor's settings to the device. EditorToConfig must run before
    ''' write_config_VALNOTRA160 so the configuration globals hold what is on screen rather than the
    ''' last loaded or read values.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor

        USB_Timeout()
        Active_operation = True
        USB_Busy = True

        initiliseUsbTimeout()

        BLOCK_ADDRESS = 1

        EditorToConfig()

        write_config_VALNOTRA160(1, VendorID, ProductID)

        Me.Cursor = Cursors.Default
        ' write_data leaves dataReceived at 0 only once the whole configuration has gone out.
        If dataReceived = 0 Then
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else
            MessageBox.Show("Communication failed, please try again")
        End If
    End Sub

#End Region

#Region "Scan Device"

    ''' <summary>
    ''' Reads the process block (BLOCK_ADDRESS 0) once, with 64 as the last read_data argument where
    ''' the timed scan passes 48. The readout boxes are blanked first, so a failed read leaves them
    ''' empty instead of showing stale values.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Me.Cursor = Cursors.WaitCursor

        USB_Timeout()
        USB_Busy = True
        Active_operation = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "
        data_ch1_mA.Text = " "
        data_ch2_mA.Text = " "

        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 64, VendorID, ProductID)

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "File Operations"

    ''' <summary>
    ''' Loads a configuration file with the first argument False, whereas the working-copy load
    ''' passes True. ConfigToEditor then puts the loaded values on screen.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA160_xml(False, VALNOTRA160_MODEL)
        ConfigToEditor()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the configuration to file and shows the warning afterwards, because a saved file is
    ''' not the same as what is on the device.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' Focus moves off the control being edited so it finishes its edit before EditorToConfig
        ' reads the control values.
        txtTagNumber1.Focus()
        EditorToConfig()

        Save_VALNOTRA160_Xml(False, VALNOTRA160_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Loads the working copy (True) into the editor and flags it as out of sync with the device.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA160_xml(True, VALNOTRA160_MODEL)
        ConfigToEditor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Saves to the working copy. The load button's text turns red, and the hover handlers below
    ''' only swap black and blue, so the red stays until something else resets it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        Me.ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        Me.txtTagNumber1.Focus()
        EditorToConfig()
        Save_VALNOTRA160_Xml(True, VALNOTRA160_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Scan Routines"

    ''' <summary>
    ''' Only prepares the recording panel and resets the scan rate to 1. Recording itself starts
    ''' from ButtonScreen_Click.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ' Setting Value fires ScanRate_ValueChanged if the value changes, which sets Timerscan to
        ' 1 × 60000 ms, one sample a minute.
        ScanRate.Value = 1
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Starts a recording. It writes one header row to the log (the True argument), takes and logs
    ''' the first sample at once, then enables Timerscan for the rest.
    ''' </summary>
    Private Sub start_scan()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err_

        ' Column captions for the log. Their order matches the Data_1X…Data_10X arguments passed
        ' by the sampling calls below.
        log("Event", "% RH", "Temperature °C ", "Dew point °C", "Delta T °C", "Ch1 mA out", "Ch2 mA out", " ", " ", "", "", True, VALNOTRA160_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        USB_Timeout()
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "

        data_ch1_mA.Text = " "
        data_ch2_mA.Text = " "

        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)
        ' Logs whatever Data_1X…Data_10X hold after the read, tagged with the current EventCount.
        ' EventCount increases by one per logged row, so after ButtonScreen_Click resets it the
        ' first sample is event 0.
        log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA160_MODEL, Supplier_Name)

        EventCount += 1
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Timerscan.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Any runtime error in the method lands here. Timerscan is turned off so no further samples are
' taken, while Timer1 is still enabled as on the normal path.
err_:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        ToolStripButtonScan.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Takes one periodic sample. The timer is disabled for the duration so a slow USB read cannot
    ''' let the next tick run inside this one. It is enabled again at the end on every path.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Tick ' LOOP
        Me.Cursor = Cursors.WaitCursor

        Timerscan.Enabled = False

        ' If a transfer is flagged busy, this tick skips the sample and clears the flag. The next
        ' tick then samples, so a busy flag delays logging by at most one interval.
        If USB_Busy = False Then
            USB_Busy = True
            initiliseUsbTimeout()
            Me.Cursor = Cursors.WaitCursor
            data_RH.Text = " "
            data_Tamb.Text = " "
            data_dew_point.Text = " "
            data_deltaT.Text = " "

            data_ch1_mA.Text = " "
            data_ch2_mA.Text = " "

            BLOCK_ADDRESS = 0

            read_data(1, 0, 0, 0, 48, VendorID, ProductID)
            log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA160_MODEL, Supplier_Name)
            EventCount += 1
            Me.Cursor = Cursors.Default

        Else
            USB_Busy = False


        End If
        Timerscan.Enabled = True

    End Sub

#End Region

#Region "Textbox Changed Events"
    ''' <summary>
    ''' Copies the tag text straight into DATA_1 on every keystroke, so it does not wait for
    ''' EditorToConfig.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged

        DATA_1.tag_number = txtTagNumber1.Text
        ToolStripWarning.Visible = True
    End Sub
#End Region

#Region "USBDevice periodic send"


    ''' <summary>
    ''' The Static counter keeps its value across calls for this form instance and is shared by
    ''' every handler that calls it. Only on the 100001st call does it clear USB_Busy and start
    ''' again from zero. Calls that do not reach that count leave USB_Busy unchanged.
    ''' </summary>
    Private Sub USB_Timeout()
        Static USB_Timeout_Counter As Integer = 0

        USB_Timeout_Counter += 1
        If USB_Timeout_Counter > 100000 Then
            USB_Busy = False
            USB_Timeout_Counter = 0
        End If

    End Sub


#End Region

#Region "Capture Control Events"
    ''' <summary>
    ''' Starts recording. EventCount is reset before start_scan so numbering restarts at 0. Timer4
    ''' blinks the scan icon until ButtonHalt stops it.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        'reset counters
        Timer4.Enabled = True

        EventCount = 0
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True

        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "Recording"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()
    End Sub


    ''' <summary>
    ''' Stops the recording. Timer4 is disabled before the icon is set, otherwise the next blink
    ''' tick would overwrite the static record image.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        EventCount = 0
    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' ScanRate counts minutes. For example, a value of 5 gives 5 × 60000 = 300000 ms between
        ' Timerscan ticks.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
    End Sub
#End Region

#Region "Dropdown Change Events"

    ''' <summary>
    ''' Reacts only when loading is False, so a programmatic selection while values are being filled
    ''' in does not overwrite the loaded ranges. Index 0 gives a high range limited to 0..100 and
    ''' set to 100. Any other index allows -30..100 and sets it to 50. The low range is reset to 0
    ''' in both cases.
    ''' </summary>
    Private Sub cboCh1OutputSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CH1OutputSelect.SelectedIndexChanged
        If loading = False Then
            If CH1OutputSelect.SelectedIndex = 0 Then
                ' The high value is parked at 10 before its Minimum and Maximum change, then set
                ' to the preset end of the new range.
                Ch1Lowrange.Value = 0
                Ch1HighRange.Value = 10
                Ch1HighRange.Minimum = 0
                Ch1HighRange.Maximum = 100
                Ch1HighRange.Value = 100

            Else
                Ch1Lowrange.Value = 0
                Ch1HighRange.Value = 10
                Ch1HighRange.Minimum = -30
                Ch1HighRange.Maximum = 100
                Ch1HighRange.Value = 50

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the channel 1 selector, for the LK1 source. The non-zero branch here lowers
    ''' the high-range minimum to -40 instead of -30.
    ''' </summary>
    Private Sub cboCh2OutputSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lk1Source.SelectedIndexChanged
        If loading = False Then
            If Lk1Source.SelectedIndex = 0 Then
                LK1LowRange.Value = 0
                LK1HighRange.Value = 10
                LK1HighRange.Minimum = 0
                LK1HighRange.Maximum = 100
                LK1HighRange.Value = 100

            Else
                LK1LowRange.Value = 0
                LK1HighRange.Value = 10
                LK1HighRange.Minimum = -40
                LK1HighRange.Maximum = 100
                LK1HighRange.Value = 50

            End If
        End If
    End Sub

    Private Sub Ch2LK3LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3LowRange.ValueChanged
        ' This and the following ValueChanged handlers share one body. Each shows the out-of-sync
        ' warning only while loading is True and does nothing otherwise.
        If loading = True Then ToolStripWarning.Visible = True
    End Sub


    Private Sub Ch1Lowrange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Lowrange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch1HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub


    Private Sub Ch1ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK2LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2LowRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK1LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK1LowRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK1HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK1HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK1SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalLow.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK1Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK1Signalhigh.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub


    Private Sub Ch2LK2HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK2SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2SignalLow.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK2Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2Signalhigh.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK2ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK3HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK3SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3SignalLow.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub
    Private Sub CH2LK3Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3Signalhigh.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK3ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK4LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4LowRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK4HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK4SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4SignalLow.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK4Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4Signalhigh.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK4ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub HumidityOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HumidityOffset.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub TemperatureOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureOffset.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

#End Region

#Region "Calibration"

    ''' <summary>
    ''' Opens the calibration panel with all four point buttons hidden. A preset button must be
    ''' pressed first to reveal the buttons for that point.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        CalCH1_0V.Visible = False
        CalCH1_10V.Visible = False

        CalCH2_0V.Visible = False
        CalCH2_10V.Visible = False

        PanelCalibration.Visible = True
    End Sub

    Private Sub ExitCal_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        ' Called with a placeholder sender to reread the calibration block from the device before
        ' the panel closes.
        cmdReadCal_Click(1, Nothing)

        PanelCalibration.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the editor with default values and sends them through the normal write handler, so
    ''' the user sees the same success or failure message as a manual write.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        DefaultToEditor()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub


    ''' <summary>
    ''' Reads the 128-byte calibration block (BLOCK_ADDRESS 2). The request is skipped, without any
    ''' message, while another transfer holds USB_Busy. USB_Busy is cleared straight after read_data
    ''' returns.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click 'read calibration

        If USB_Busy = False Then
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 2
            read_data(1, 0, 2, 0, 128, VendorID, ProductID)
            USB_Busy = False
        Else

        End If
    End Sub

    ''' <summary>
    ''' Unpacks the device information from dataInBuff, starting at index 4. The first four bytes
    ''' are not part of any field. The four strings come from the index pairs 4–13, 14–23, 24–33 and
    ''' 34–39, followed by two single bytes at 40 and 41 for the software and hardware versions. Any
    ''' failure shows one generic message and leaves the fields already assigned in place.
    ''' </summary>
    Sub DataInBuffer_To_info_Array()
        On Error GoTo err_cal

        Globals.cal_ref = TransferByteArray2String(4, 13, dataInBuff, False, False)
        Globals.cal_date = TransferByteArray2String(14, 23, dataInBuff, False, False)
        Globals.serial_number_str = TransferByteArray2String(24, 33, dataInBuff, False, False)
        Globals.software_number = TransferByteArray2String(34, 39, dataInBuff, False, False)
        Globals.Software_version = dataInBuff(40)
        Globals.hardware_version = dataInBuff(41)
        Exit Sub
err_cal:
        MessageBox.Show("error reading calibration")

    End Sub
    ''' <summary>
    ''' Decodes the calibration block: 16 four-byte floats per channel, both read from dataInBuff
    ''' after its first four bytes.
    ''' </summary>
    Sub DataInBuffer_To_Cal_Array()
        On Error GoTo err_cal
        Dim cursor As Integer

        For cursor = 0 To 15
            ' Channel 1 floats start at 4 + 4·cursor. For example, cursor 0 reads from byte 4 and
            ' cursor 15 from byte 64.
            Globals.CAL_1.CalValue(cursor) = ByteArrays.TransferByteArray2Float((cursor * 4) + 4, dataInBuff)

        Next

        For cursor = 0 To 15
            ' Channel 2 follows channel 1 with a 64-byte shift. Cursor 0 reads from byte 68 and
            ' cursor 15 from byte 128.
            Globals.CAL_2.CalValue(cursor) = ByteArrays.TransferByteArray2Float(64 + (cursor * 4) + 4, dataInBuff)

        Next

        ' Copies the same 128 bytes (indices 4..131) without their first four bytes. In the copy
        ' both channels therefore start at 0 and 64, the layout LoadCal_Click reads from a file
        ' and SaveCal_Click writes out.
        For cursor = 0 To 127
            Globals.cal_hex_buffer(cursor) = Globals.dataInBuff(cursor + 4)
        Next

        calToEditor()
        Exit Sub
err_cal:
        MessageBox.Show("error reading calibration")

    End Sub

    ''' <summary>
    ''' Shows only the first two of the 16 values per channel, to three decimals. The remaining 14
    ''' per channel stay in CAL_1/CAL_2 and cal_hex_buffer but are not displayed.
    ''' </summary>
    Sub calToEditor()

        TxtCalData_4mA_CH1.Text = Format(CAL_1.CalValue(0), "0.000")
        TxtCalData_20mA_CH1.Text = Format(CAL_1.CalValue(1), "0.000")
        TxtCalData_4mA_CH2.Text = Format(CAL_2.CalValue(0), "0.000")
        TxtCalData_20mA_CH2.Text = Format(CAL_2.CalValue(1), "0.000")

    End Sub

#End Region

#Region "Help"
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")

    End Sub
#End Region

#Region "Image Icons"
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Timer2, Timer3, Timer4 and Timer5 all use the same flip-flop: each tick swaps between two
    ''' images and inverts a flag. At 200 ms per tick, a full blink cycle takes 400 ms.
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

    ''' <summary>
    ''' Stopping the timer alone would leave whichever blink frame was last drawn, so the plain icon
    ''' is restored explicitly.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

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

    ''' <summary>
    ''' The colour is changed only when it is black (or blue on leave), so the red set by a working
    ''' save is not replaced by hover highlighting.
    ''' </summary>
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

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Runs on every visibility change, hiding as well as showing. Nothing here disables Timer5, so
    ''' the icon keeps toggling after the warning is hidden.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True

    End Sub


    ''' <summary>
    ''' Decodes live process readings: 16 four-byte floats from dataInBuff at offsets 4, 8, …, 64,
    ''' the same layout as channel 1 of the calibration block. The array is rebuilt with 16 entries
    ''' and zeroed first, so if a conversion fails partway through, every entry not yet filled reads
    ''' 0 and the error message appears.
    ''' </summary>
    Private Sub DataInBuffer_Process()
        On Error GoTo err_proc
        Dim cursor As Integer
        ReDim Globals.PROCESS_1.processValue(15)

        For cursor = 0 To 15
            Globals.PROCESS_1.processValue(cursor) = 0.0
        Next cursor

        For cursor = 0 To 15
            Globals.PROCESS_1.processValue(cursor) = ByteArrays.TransferByteArray2Float((cursor * 4) + 4, dataInBuff)
        Next cursor

        Exit Sub
err_proc:
        MessageBox.Show("error reading process")
    End Sub


#End Region

#Region "FileSave Button"

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub


    ''' <summary>
    ''' Requests the calibration block from the device, then writes cal_hex_buffer to a user-chosen
    ''' file byte for byte. The chosen path is also stored in config_apppath, which LoadCal_Click
    ''' uses as its default file name.
    ''' </summary>
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        On Error GoTo err_
        Dim saveFileLocation As String

        cmdReadCal_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor

        Welcome.SaveFileDialog.Title = "Save File"
        Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.SaveFileDialog.FileName = "cal1.hex"
        ' Index 2 selects the second of the two identical *.hex filter entries.
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True

        If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
            saveFileLocation = Welcome.SaveFileDialog.FileName
            Globals.config_apppath = Welcome.SaveFileDialog.FileName

        Else
            ' Cancelling resets the cursor and exits before any file is touched.
            MessageBox.Show("File save abandoned")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        File.WriteAllBytes(saveFileLocation, Globals.cal_hex_buffer)
        Me.Cursor = Cursors.Default
        Exit Sub

err_:
        Globals.loading = False
        Me.Cursor = Cursors.Default
        ' Resume Next continues at the statement after the one that failed, so a failed
        ' WriteAllBytes ends the method after the message.
        MessageBox.Show("Save did not work: " & Err.Description)
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads a calibration file back into cal_hex_buffer and decodes it. There is no four-byte skip
    ''' here: channel 1 floats are at 0..60 and channel 2 at 64..124, matching the layout saved from
    ''' cal_hex_buffer. Nothing is sent to the device, and only the display and globals change.
    ''' </summary>
    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click
        On Error GoTo err_
        Dim cursor As Integer
        Dim FileLocation As String

        Welcome.LoadFileDialog.Title = "Open Existing File"
        Welcome.LoadFileDialog.FileName = config_apppath
        Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.LoadFileDialog.FilterIndex = 2
        Welcome.LoadFileDialog.RestoreDirectory = True

        If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
            FileLocation = Welcome.LoadFileDialog.FileName
            Globals.config_apppath = Welcome.LoadFileDialog.FileName
        Else
            ' A cancelled dialog returns before the cursor changes, so there is nothing to
            ' restore.
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        Globals.cal_hex_buffer = File.ReadAllBytes(FileLocation)
        For cursor = 0 To 15
            Globals.CAL_1.CalValue(cursor) = ByteArrays.TransferByteArray2Float(cursor * 4, Globals.cal_hex_buffer)
        Next

        For cursor = 0 To 15
            Globals.CAL_2.CalValue(cursor) = ByteArrays.TransferByteArray2Float(64 + (cursor * 4), Globals.cal_hex_buffer)
        Next
        calToEditor()

        ' The UI thread is held for 2000 ms with the wait cursor showing before control returns.
        System.Threading.Thread.Sleep(2000)
        Me.Cursor = Cursors.Default
        Exit Sub

' Any failure during read or decode ends here. The globals may already hold a partly decoded file,
' because CAL values are assigned one by one.
err_:
        MessageBox.Show("Save did not work")

        Me.Cursor = Cursors.Default



    End Sub

#End Region

#Region " CALBBRATION"

    ''' <summary>
    ''' Sends a preset command with the fixed argument 58026 and shows both channels' upper
    ''' calibration buttons while hiding the lower ones. Calibrating a point therefore requires
    ''' pressing its preset first.
    ''' </summary>
    Private Sub Preset_10V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset_10V.Click

        CalCH1_10V.Visible = True
        CalCH2_10V.Visible = True
        USB_Timeout()
        USB_Busy = True

        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0

        write_preset(1, 58026, VendorID, ProductID)
        USB_Busy = False
        CalCH1_0V.Visible = False
        CalCH2_0V.Visible = False
    End Sub

    ''' <summary>
    ''' Counterpart of the upper preset, with argument 11605. It shows the lower calibration buttons
    ''' and hides the upper ones.
    ''' </summary>
    Private Sub Preset_0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset_0V.Click

        CalCH1_10V.Visible = False
        CalCH2_10V.Visible = False

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0

        write_preset(1, 11605, VendorID, ProductID)
        USB_Busy = False
        CalCH1_0V.Visible = True
        CalCH2_0V.Visible = True
    End Sub


    ''' <summary>
    ''' Sends the measured value for channel 1's lower point as write_cal index 0. An empty box is
    ''' filled with 0.000 and the method exits, so a second click is needed to send. Text that is
    ''' not numeric becomes 0, which passes the 0..1 range check.
    ''' </summary>
    Private Sub CalCH1_0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_0V.Click

        Dim Value_0V As Single

        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "0.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If

        If IsNumeric(txtCalSample.Text) Then Value_0V = CType(txtCalSample.Text, Single) Else Value_0V = 0

        ' Values between 0 and 1 inclusive are accepted. For example, 0.02 is sent, while 1.2 or
        ' -0.1 is rejected and the button stays visible so the user can retry.
        If Value_0V > 1 Or Value_0V < 0 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else

            USB_Timeout()
            USB_Busy = True

            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0

            write_cal(1, 0, Value_0V, VendorID, ProductID)


            USB_Busy = False
            ' Hiding the button after a send means each point is written once per preset press.
            CalCH1_0V.Visible = False
            txtCalSample.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Upper-point counterpart using write_cal index 1, with a 10.000 default on an empty box. Text
    ''' that is not numeric becomes 0, which falls below 9 and is rejected.
    ''' </summary>
    Private Sub CalCH1_10V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_10V.Click

        Dim Value_10V As Single

        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If

        If IsNumeric(txtCalSample.Text) Then Value_10V = CType(txtCalSample.Text, Single) Else Value_10V = 0

        ' The accepted window is 9 to 10.5 inclusive. For example, 9.98 is sent and 8.9 is
        ' refused.
        If Value_10V < 9 Or Value_10V > 10.5 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else

            USB_Timeout()
            USB_Busy = True

            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0

            write_cal(1, 1, Value_10V, VendorID, ProductID)


            USB_Busy = False
            CalCH1_10V.Visible = False
            txtCalSample.Text = ""

        End If
    End Sub


#End Region

    End Class
