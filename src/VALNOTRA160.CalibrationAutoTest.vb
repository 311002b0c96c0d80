Imports System.IO
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management
Imports DotNetUpdater
Imports Microsoft.Win32

Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores an operator-entered channel 2 reading through write_cal(2, 17, ...); 17 is &amp;H11,
    ''' the same slot the automatic test fills with its CH2 20 mA reading, and CAL_2 index 1 once
    ''' read back.
    ''' </summary>
    Private Sub CalCH2_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_20mA.Click
        Dim sngTemp As Single
        'Read set value
        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' Non-numeric text becomes 0, which the range check below then refuses.
        If IsNumeric(txtCalSample.Text) Then sngTemp = txtCalSample.Text Else sngTemp = 0
        ' The window is inclusive: 20.3 and 19.7 are accepted, 20.35 or 19.65 are refused and
        ' nothing is written.
        If (sngTemp > 20.3) Or (sngTemp < 19.7) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        'Write value to current loop and to memory
        USB_Timeout()
        USB_Busy = True 'Can make conditional
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(2, 17, sngTemp, VendorID, ProductID)
        USB_Busy = 0

        ' Reached only after a write; the button is hidden and the entry cleared.
        Me.CalCH2_20mA.Visible = False
        Me.txtCalSample.Text = ""
    End Sub
    ''' <summary>
    ''' A click while USB_Busy is True does nothing at all, so a read requested during another
    ''' transfer is dropped rather than queued. SaveCal_Click and ButtonRH_Correction_Click call
    ''' this directly before using the calibration data.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        If USB_Busy = False Then
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 2
            read_data(1, &H0, 2, 0, 128, VendorID, ProductID)
            USB_Busy = 0
        Else
        End If
    End Sub
    ''' <summary>
    ''' Unpacks the info block held in dataInBuff. Its payload starts at index 4, as the calibration
    ''' block does; the strings come from index pairs 4–13, 14–23, 24–33 and 34–39, and the two
    ''' version fields are single raw bytes at 40 and 41.
    ''' </summary>
    Public Sub DataInBuffer_To_info_Array()
        Dim TempString As String
        Dim i As Integer
        Dim ASCII_to_int As Integer
        ' On any failure the message is shown and fields already assigned keep their new values
        ' while later ones keep their old ones.
        On Error GoTo errhand

        cal_ref = TransferByteArray2String(4, 13, dataInBuff, 0, 0)
        cal_date = TransferByteArray2String(14, 23, dataInBuff, 0, 0)
        serial_number_str = TransferByteArray2String(24, 33, dataInBuff, 0, 0)
        software_number = TransferByteArray2String(34, 39, dataInBuff, 0, 0)
        Software_version = dataInBuff(40)
        hardware_version = dataInBuff(41)
        Exit Sub

errhand:
        MessageBox.Show("error reading calibration")

    End Sub
    ''' <summary>
    ''' Splits a 128-byte calibration payload that begins at dataInBuff(4) into two arrays of 16
    ''' four-byte floats each, keeps a raw copy for saving, then refreshes the editor.
    ''' </summary>
    Public Sub DataInBuffer_To_Cal_Array()
        Dim sngTemp As Single
        Dim i As Integer
        On Error GoTo errhand
        '16 floating point values from data block
        'CAL_1
        i = 0
        Do While (i <= 15)
            ' CAL_1 floats start at 4 + i*4: index 0 at byte 4, index 15 at byte 64, so bytes 4 to
            ' 67.
            CAL_1.CalValue(i) = TransferByteArray2Float((i * 4) + 4, dataInBuff)
            i = i + 1
        Loop
        'CAL_2
        i = 0
        Do While (i <= 15)
            ' CAL_2 follows directly: 16*4 + i*4 + 4 puts index 0 at byte 68 and index 15 at byte
            ' 128, ending at byte 131.
            CAL_2.CalValue(i) = TransferByteArray2Float((16 * 4) + (i * 4) + 4, dataInBuff)
            i = i + 1
        Loop
        'C A _ R A W H E X
        i = 0
        Do While (i <= 127)
            ' The raw copy drops the 4-byte header, so every offset in cal_hex_buffer is 4 lower
            ' than in dataInBuff; LoadCal_Click depends on this when it reads CAL_1 from 0 and
            ' CAL_2 from 64.
            cal_hex_buffer(i) = dataInBuff(i + 4)
            i = i + 1
        Loop
        'Update editor
        calToEditor()
        Exit Sub
errhand:
        MessageBox.Show("error reading calibration")
    End Sub
    ''' <summary>
    ''' Slots 0 and 1 of each channel are the 4 mA and 20 mA points, matching the write_cal
    ''' addresses used by StartTest_Click: &amp;H0 and &amp;H1 for CH1, &amp;H10 and &amp;H11 (CAL_2
    ''' indices 0 and 1) for CH2.
    ''' </summary>
    Public Sub calToEditor()
        TxtCalData_4mA_CH1.Text = Format(CAL_1.CalValue(0), "0.000")
        TxtCalData_20mA_CH1.Text = Format(CAL_1.CalValue(1), "0.000")
        TxtCalData_4mA_CH2.Text = Format(CAL_2.CalValue(0), "0.000")
        TxtCalData_20mA_CH2.Text = Format(CAL_2.CalValue(1), "0.000")

        ' The RH points sit in pairs 8/9, 10/11 and 12/13 of CAL_1; each sample control is seeded
        ' from the second slot of its pair, the slot Cal_Low_RH_Click (9) and Cal_Mid_RH_Click
        ' (11) write back.
        LowRH_sample.Value = Format(CAL_1.CalValue(9), "0.0")
        Low_RH_Out.Text = Format(CAL_1.CalValue(9), "0.0")
        Low_RH_In.Text = Format(CAL_1.CalValue(8), "0.0")
        MidRH_sample.Value = Format(CAL_1.CalValue(11), "0.0")
        Mid_RH_Out.Text = Format(CAL_1.CalValue(11), "0.0")
        Mid_RH_In.Text = Format(CAL_1.CalValue(10), "0.0")
        HighRH_sample.Value = Format(CAL_1.CalValue(13), "0.0")
        High_RH_Out.Text = Format(CAL_1.CalValue(13), "0.0")
        High_RH_In.Text = Format(CAL_1.CalValue(12), "0.0")
    End Sub
    ''' <summary>
    ''' The help PDF path is the common application data folder plus a folder named by
    ''' Customise.Supplier_Name and a fixed relative path; Process.Start opens it with the program
    ''' the system associates with the file.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        Dim sf As New specialfolder
        Dim p As String
        p = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)
        p = p & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA160 Help.pdf"
        Process.Start(p)
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Each tick swaps between two images, so with the 200 ms interval set on hover the icon
    ''' completes a flash cycle every 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    ''' <summary>
    ''' Stopping the timer alone could leave the flashing frame showing, so the plain image is set
    ''' explicitly.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Same flash pattern as Timer2, for the read button.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        ' Restores the plain read image whichever frame the flash stopped on.
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    ''' <summary>
    ''' Alternates the scan button between two record images on each tick.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only black turns blue and only blue turns back to black, so any other colour given to
        ' this button is left untouched by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub
    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub
    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Alternates the two sync images on each tick to animate the warning icon.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' Showing and hiding both raise this event, and each time the flash timer is set running at
    ''' 200 ms.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads 16 process floats laid out like CAL_1, at dataInBuff offsets 4 + i*4 (4 through 64).
    ''' </summary>
    Private Sub DataInBuffer_Process()
        Dim i As Integer
        On Error GoTo errhand

        ' ReDim gives a fresh 16-element array (indices 0 to 15) each call, zeroed before
        ' decoding, so if decoding fails partway the entries not yet reached stay 0.
        ReDim PROCESS_1.processValue(15)
        i = 0
        Do While (i <= 15)
            PROCESS_1.processValue(i) = 0.0
            i = i + 1
        Loop

        i = 0
        Do While (i <= 15)
            PROCESS_1.processValue(i) = TransferByteArray2Float((i * 4) + 4, dataInBuff)
            i = i + 1
        Loop

        Exit Sub
errhand:
        MessageBox.Show("error reading process")
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
    ''' <summary>
    ''' Reads the calibration from the device first, then writes cal_hex_buffer to a file the
    ''' operator picks.
    ''' </summary>
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        Dim strDirectoryName As String

        On Error GoTo errhand

        'First read cal
        cmdReadCal_Click(1, Nothing)

        Me.Cursor = Cursors.WaitCursor
        Welcome.SaveFileDialog.Title = "Save File"
        ' The filter lists the same .hex entry twice and FilterIndex 2 picks the second one.
        Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.SaveFileDialog.FileName = "cal1.hex"
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True
        If (Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            strDirectoryName = Welcome.SaveFileDialog.FileName
            ' Remembering the path lets LoadCal_Click offer it as the default file name.
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            MessageBox.Show("File save abandoned")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The file is exactly the bytes of cal_hex_buffer with no header, the layout LoadCal_Click
        ' decodes from offset 0.
        File.WriteAllBytes(strDirectoryName, cal_hex_buffer)


        Me.Cursor = Cursors.Default
        Exit Sub
' Any error clears loading, restores the cursor and resumes at the statement after the one that
' failed, after a message.
errhand:
        loading = False

        Me.Cursor = Cursors.Default
        MessageBox.Show("Save did not work: " & Err.Description)
        Resume Next
    End Sub
    ''' <summary>
    ''' Loads a saved calibration file into CAL_1, CAL_2 and the editor only; nothing is sent to the
    ''' device here.
    ''' </summary>
    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click
        Dim i As Integer
        Dim strFileName As String

        On Error GoTo errhand
        Welcome.LoadFileDialog.Title = "Open Existing File"
        Welcome.LoadFileDialog.FileName = config_apppath
        Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.LoadFileDialog.FilterIndex = 2
        Welcome.LoadFileDialog.RestoreDirectory = True

        If (Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            strFileName = Welcome.LoadFileDialog.FileName
            config_apppath = Welcome.LoadFileDialog.FileName
        Else
            ' Cancelling leaves the cursor and all data as they were.
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The file replaces cal_hex_buffer at whatever length it has; decoding below reads bytes 0
        ' to 127, so a saved file can be loaded again and saved back unchanged.
        cal_hex_buffer = File.ReadAllBytes(strFileName)

        '16 floating point values from data block
        'CAL_1
        i = 0
        Do While (i <= 15)
            ' No header here, so CAL_1 index i is at i*4 (0 to 60) and CAL_2 starts at byte 64,
            ' the dataInBuff offsets minus 4.
            CAL_1.CalValue(i) = TransferByteArray2Float(i * 4, cal_hex_buffer)
            i = i + 1
        Loop
        'CAL_2
        i = 0
        Do While (i <= 15)
            CAL_2.CalValue(i) = TransferByteArray2Float((16 * 4) + (i * 4), cal_hex_buffer)
            i = i + 1
        Loop

        calToEditor()
        'Dont allow user to re-save
        Thread.Sleep(2000)
        Me.Cursor = Cursors.Default
        Exit Sub
errhand:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Ch1Lowrange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the sync warning when this value changes while loading is set; the next two
        ' handlers do the same for their controls.
        If loading Then ToolStripWarning.Visible = True
    End Sub
    Private Sub Ch1HighRange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then ToolStripWarning.Visible = True
    End Sub
    Private Sub Ch1ErrorSignal2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Dual and Sing work as a toggle pair: both tab pages are removed first and at most one is
    ''' re-added, so the tab control never shows both. If neither flag is 1, both pages stay removed
    ''' and nothing else changes.
    ''' </summary>
    Private Sub channel_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles channel_select.Click
        TabControl1.TabPages.Remove(DualTab)
        TabControl1.TabPages.Remove(SingTab)
        If Dual = 1 Then
            TabControl1.TabPages.Add(DualTab)
            Dual = 0
            Sing = 1
            channel_select.Text = "D"
            channel_select.ForeColor = Color.Blue
            channel_select.ToolTipText = "Click to Change to Single Channel Mode"
            ' The leading space is part of the value; StartTest_Click compares against these exact
            ' strings to choose one or two channels.
            CHANNELS = " Dual Channel"
        ElseIf Sing = 1 Then
            TabControl1.TabPages.Add(SingTab)
            Sing = 0
            Dual = 1
            channel_select.Text = "S"
            channel_select.ForeColor = Color.Red
            channel_select.ToolTipText = "Click to Change to Dual Channel Mode"
            CHANNELS = " Single Channel"
        End If
    End Sub
    ''' <summary>
    ''' Lists the serial ports present right now in both selectors and keeps Start and Stop disabled
    ''' until InitPorts_Click opens the chosen ports.
    ''' </summary>
    Private Sub GoAutoCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoAutoCal.Click
        ComboBox1.Items.Clear()
        ComboBox1.ResetText()
        ComboBox2.Items.Clear()
        ComboBox2.ResetText()
        'get available ports
        myport = SerialPort.GetPortNames()

        ComboBox1.Items.AddRange(myport)
        ComboBox2.Items.AddRange(myport)

        PanelAutoCal.Visible = True
        GoAutoCal.Enabled = False
        StartTest.Enabled = False
        StopTest.Enabled = False
    End Sub
    Private Sub ExitAutoCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitAutoCal.Click
        ' Before closing, the meter is sent the SCPI reset and clear and returned to local
        ' front-panel control, so it is not left locked in remote mode.
        If DVM_Port.IsOpen = True Then
            DVM_Port.Write("*RST" & vbCrLf)
            DVM_Port.Write("*CLS" & vbCrLf)
            DVM_Port.Write("SYST:LOC" & vbCrLf)
            DVM_Port.Close()
        End If
        If Relay_Port.IsOpen = True Then
            Thread.Sleep(20)
            Relay_Port.Close()
        End If

        InitPorts.Enabled = True
        PanelAutoCal.Visible = False
        GoAutoCal.Enabled = True
    End Sub
    ''' <summary>
    ''' Both ports must be chosen and different, since one is the meter and the other the relay
    ''' board.
    ''' </summary>
    Private Sub InitPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitPorts.Click
        If ComboBox1.Text = "" Or ComboBox2.Text = "" Then
            MsgBox("Please select all ports")
        ElseIf ComboBox1.Text = ComboBox2.Text Then
            MsgBox("Ports have to be different...")
        Else
            DVM_Port.PortName = ComboBox1.Text
            ' The meter link uses 9600 baud, 7 data bits, even parity and two stop bits with DTR
            ' on; the relay link below uses 9600 baud with 8 data bits, no parity and one stop
            ' bit.
            DVM_Port.BaudRate = 9600
            DVM_Port.Parity = Parity.Even
            DVM_Port.StopBits = StopBits.Two
            DVM_Port.DataBits = 7
            DVM_Port.DtrEnable = True
            DVM_Port.Open()

            ' SCPI setup: reset, clear status, remote with front panel locked, clear the display
            ' text, then configure DC current measurement with a 0.1 A range.
            DVM_Port.Write("*RST" & vbCrLf)
            DVM_Port.Write("*CLS" & vbCrLf)
            DVM_Port.Write("SYST:RWL" & vbCrLf)
            DVM_Port.Write("DISP:TEXT:CLE" & vbCrLf)
            DVM_Port.Write("CONF:CURR:DC 0.1" & vbCrLf)

            Relay_Port.PortName = ComboBox2.Text
            Relay_Port.BaudRate = 9600
            Relay_Port.Parity = Parity.None
            Relay_Port.StopBits = StopBits.One
            Relay_Port.DataBits = 8
            Relay_Port.RtsEnable = False
            Relay_Port.DtrEnable = False
            Relay_Port.Open()
            Thread.Sleep(20)
            ' Sends a two-byte command, &H42 then &H00, to the relay board after a 20 ms pause
            ' following the port opening.
            relaybuf(0) = &H42
            relaybuf(1) = &H0
            Relay_Port.Write(relaybuf, 0, 2)
            InitPorts.Enabled = False
            ' Start and Stop become usable only here, once both ports are open, because the test
            ' writes to both.
            StartTest.Enabled = True
            StopTest.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Sends a measurement request on each tick, but only while polling is on.
    ''' </summary>
    Private Sub DVM_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DVM_Timer.Tick
        If meters_polling = 1 Then
            DVM_Port.Write("READ?" & vbCrLf)
        End If
    End Sub
    Private Sub DVM_Port_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles DVM_Port.DataReceived
        If meters_polling = 1 Then
            output_mA_str1 = DVM_Port.ReadLine
            ' The meter replies in amps, so multiplying by 1000 gives mA, e.g. "0.004012" becomes
            ' 4.012. This runs on the serial port's worker thread while the test reads
            ' DVM_mA_Sample on the UI thread after a fixed wait. Val reads a dot as the decimal point
            ' whatever the PC's regional settings, and a line that is not a number gives 0, which the
            ' range checks of the test refuse.
            DVM_mA_Sample = Val(output_mA_str1) * 1000
            ' FormatNumber rounds to three decimals, e.g. 4.01234 becomes 4.012.
            DVM_mA_Sample = FormatNumber(DVM_mA_Sample, 3)
        Else
            ' Replies that arrive while polling is off are still read and discarded, so a late
            ' reply cannot be taken as the answer to a later request.
            trash = DVM_Port.ReadLine
        End If
    End Sub
    ''' <summary>
    ''' Runs the whole calibration on the UI thread, using Delay to keep events flowing while
    ''' waiting. Each point writes a preset, polls the meter, waits, checks the last sample, then
    ''' stores it with write_cal or fails the run.
    ''' </summary>
    Private Sub StartTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartTest.Click
        Dim sngTemp As Single
        Panel5.BackColor = Color.Orange
        ' Clear-down zeroes relaybank_one, so the power toggle that follows always leaves it at 1.
        RELAY_CLEARDOWN()
        Thread.Sleep(20)
        RELAY_POWER_TOGGLE()

        ListBox1.Items.Clear()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        'ALWAYS cal CH1
        If ConnectedTodevice = False Then
            ListBox1.Items.Add("Nothing connected...")
            Exit Sub
        End If
        ' Lets StopTest act only while a run is in progress; StopTest, PASS and FAIL clear it, and the
        ' test ends after its next wait once it is clear.
        cal_running = 1
        ListBox1.Items.Add("Test starting...")
        If CHANNELS = " Single Channel" Then
            ListBox1.Items.Add("Single Channel Device...")
        ElseIf CHANNELS = " Dual Channel" Then
            ListBox1.Items.Add("Dual Channel Device...")
        End If
        'Do CH1 4mA
        ListBox1.Items.Add("Set 4mA CH1...")
        USB_Timeout()
        USB_Busy = True 'Can make conditional
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        ' Preset 11605 is used for every 4 mA step and 58026 for every 20 mA step.
        write_preset(1, 11605, VendorID, ProductID)
        USB_Busy = 0
        'Wait for 4mA, start reading DVM
        DMM_polling_on()
        ' DVM_mA_Sample holds whatever reading arrived last when the wait ends, so it reflects the
        ' settled output after eight seconds.
        Delay(8)
        ' Stop may have been pressed during the wait; returning here leaves the rest of the
        ' sequence undone.
        If cal_running = 0 Then Exit Sub
        ' Bounds are strict: 4.012 passes, 3.8 or 4.2 exactly fails. Polling is switched off in
        ' the pass branch here and by VALNOTRA160_Test_FAIL otherwise.
        If (DVM_mA_Sample > 3.8) And (DVM_mA_Sample < 4.2) Then
            'Stop polling
            DMM_polling_off()
            sngTemp = DVM_mA_Sample
            ListBox1.Items.Add("CH1 4mA in range, saving to CAL...")
            TextBox1.Text = DVM_mA_Sample.ToString
            'Write value to current loop and to memory
            USB_Timeout()
            USB_Busy = True 'Can make conditional
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            ' The measured value is stored at CH1 address &H0, the 4 mA slot calToEditor shows;
            ' the 20 mA value goes to &H1.
            write_cal(1, &H0, sngTemp, VendorID, ProductID)
            USB_Busy = 0
        Else
            ListBox1.Items.Add("CH1 4mA out of range.")
            Call VALNOTRA160_Test_FAIL()
            Exit Sub
        End If
        'Do CH1 20mA
        ListBox1.Items.Add("Set 20mA CH1...")
        Delay(1)
        If cal_running = 0 Then Exit Sub
        USB_Timeout()
        USB_Busy = True 'Can make conditional
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_preset(1, 58026, VendorID, ProductID)
        USB_Busy = 0
        'Wait for 20mA, start reading DVM
        DMM_polling_on()
        Delay(10)
        If cal_running = 0 Then Exit Sub
        ' Strict 20 mA window: 19.95 passes, 20.3 fails.
        If (DVM_mA_Sample > 19.7) And (DVM_mA_Sample < 20.3) Then
            'Stop polling
            DMM_polling_off()
            sngTemp = DVM_mA_Sample
            ListBox1.Items.Add("CH1 20mA in range, saving to CAL...")
            TextBox3.Text = DVM_mA_Sample.ToString
            'Write value to current loop and to memory
            USB_Timeout()
            USB_Busy = True 'Can make conditional
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(1, &H1, sngTemp, VendorID, ProductID)
            USB_Busy = 0
        Else
            ListBox1.Items.Add("CH1 20mA out of range.")
            Call VALNOTRA160_Test_FAIL()
            Exit Sub
        End If

        ' A single-channel device passes after both CH1 points.
        If CHANNELS = " Single Channel" Then
            ListBox1.Items.Add("Channel 1 Cal Complete...")
            Call VALNOTRA160_Test_PASS()
        Else
            'Do CH2 4mA
            ListBox1.Items.Add("Set 4mA CH2...")
            ' Flips relay bits 1 and 2 together; after the start sequence relaybank_one goes from
            ' 1 to 7.
            RELAY_CH_TOGGLE()
            Delay(1)
            If cal_running = 0 Then Exit Sub
            USB_Timeout()
            USB_Busy = True 'Can make conditional
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_preset(1, 11605, VendorID, ProductID)
            USB_Busy = 0
            'Wait for 4mA, start reading DVM
            DMM_polling_on()
            Delay(8)
            If cal_running = 0 Then Exit Sub
            If (DVM_mA_Sample > 3.8) And (DVM_mA_Sample < 4.2) Then
                'Stop polling
                DMM_polling_off()
                sngTemp = DVM_mA_Sample
                ListBox1.Items.Add("CH2 4mA in range, saving to CAL...")
                TextBox2.Text = DVM_mA_Sample.ToString
                'Write value to current loop and to memory
                USB_Timeout()
                USB_Busy = True 'Can make conditional
                initiliseUsbTimeout()
                BLOCK_ADDRESS = 0
                ' CH2 values go to &H10 and &H11 (16 and 17), which land in CAL_2 indices 0 and 1
                ' when the block is read back.
                write_cal(2, &H10, sngTemp, VendorID, ProductID)
                USB_Busy = 0
            Else
                ListBox1.Items.Add("CH2 4mA out of range.")
                Call VALNOTRA160_Test_FAIL()
                Exit Sub
            End If
            'Do CH2 20mA
            ListBox1.Items.Add("Set 20mA CH2...")
            Delay(1)
            If cal_running = 0 Then Exit Sub
            USB_Timeout()
            USB_Busy = True 'Can make conditional
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_preset(1, 58026, VendorID, ProductID)
            USB_Busy = 0
            'Wait for 20mA, start reading DVM
            DMM_polling_on()
            Delay(10)
            If cal_running = 0 Then Exit Sub
            If (DVM_mA_Sample > 19.7) And (DVM_mA_Sample < 20.3) Then
                'Stop polling
                DMM_polling_off()
                sngTemp = DVM_mA_Sample
                ListBox1.Items.Add("CH2 20mA in range, saving to CAL...")
                TextBox4.Text = DVM_mA_Sample.ToString
                'Write value to current loop and to memory
                USB_Timeout()
                USB_Busy = True 'Can make conditional
                initiliseUsbTimeout()
                BLOCK_ADDRESS = 0
                write_cal(2, &H11, sngTemp, VendorID, ProductID)
                USB_Busy = 0
            Else
                ListBox1.Items.Add("CH2 20mA out of range.")
                Call VALNOTRA160_Test_FAIL()
                Exit Sub
            End If
            ListBox1.Items.Add("Channel 2 Cal Complete...")
            Call VALNOTRA160_Test_PASS()
        End If
    End Sub
    ''' <summary>
    ''' Only acts during a run. Clearing cal_running makes StartTest_Click return at its next check
    ''' after the current Delay, and the relays and polling are shut down at once.
    ''' </summary>
    Private Sub StopTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopTest.Click
        If cal_running = 1 Then
            cal_running = 0
            DMM_polling_off()
            RELAY_CLEARDOWN()
            ListBox1.Items.Add("Test stopped by operator.")
        End If
    End Sub
    Private Sub DMM_polling_on()
        meters_polling = 1
        DVM_Timer.Enabled = True
    End Sub
    Private Sub DMM_polling_off()
        meters_polling = 0
        DVM_Timer.Enabled = False
    End Sub
    ''' <summary>
    ''' Waits at least dblSecs while pumping Windows messages, so timer ticks, the meter polls and
    ''' the Stop button keep working during a test; e.g. Delay(8) returns at the first check after
    ''' eight seconds have passed. It keeps the CPU busy for the whole wait.
    ''' </summary>
    Private Sub Delay(ByVal dblSecs As Double)
        Dim Initial As Date = Now.AddSeconds(1.1574074074074073E-05)
        Dim Final As Date = Initial.AddSeconds(dblSecs)
        Do
            If Now > Final Then
                Exit Do
            End If
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Ends a run as failed: clears the run flag, shows red, stops polling and drops all relays.
    ''' Selecting the last list entry scrolls it into view.
    ''' </summary>
    Private Sub VALNOTRA160_Test_FAIL()
        cal_running = 0
        Panel5.BackColor = Color.Red

        DMM_polling_off()
        RELAY_CLEARDOWN()
        ListBox1.Items.Add("Test FAIL at last point...")
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Ends a run as passed with the same clean-up as a failure but a green panel.
    ''' </summary>
    Private Sub VALNOTRA160_Test_PASS()
        cal_running = 0
        Panel5.BackColor = Color.LightGreen

        DMM_polling_off()
        RELAY_CLEARDOWN()
        ListBox1.Items.Add("Output Calibration Complete")
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Resets the software copy of the relay bits to 0 and sends command &amp;H43 with 0, so the
    ''' board and relaybank_one agree before any toggle.
    ''' </summary>
    Private Sub RELAY_CLEARDOWN()
        relaybank_one = &H0
        relaybuf(0) = &H43
        relaybuf(1) = &H0
        Relay_Port.Write(relaybuf, 0, 2)
    End Sub
    Private Sub RELAY_POWER_TOGGLE()
        ' XOR with 1 flips only bit 0, so calling it twice restores the previous state.
        relaybank_one = relaybank_one Xor &H1
        relaybuf(0) = &H43
        relaybuf(1) = relaybank_one
        Relay_Port.Write(relaybuf, 0, 2)
    End Sub
    Private Sub RELAY_CH_TOGGLE()
        ' XOR with 6 flips bits 1 and 2 together; e.g. 1 becomes 7, and a second call returns it
        ' to 1.
        relaybank_one = relaybank_one Xor &H6
        relaybuf(0) = &H43
        relaybuf(1) = relaybank_one
        Relay_Port.Write(relaybuf, 0, 2)
    End Sub

    ''' <summary>
    ''' Refused while loading is set; otherwise reads the calibration from the device so the RH
    ''' fields hold current values before the panel opens.
    ''' </summary>
    Private Sub ButtonRH_Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRH_Correction.Click
        If loading Then Exit Sub
        'Read the cal from the device
        cmdReadCal_Click(1, Nothing)
        PanelCorrectRH.Visible = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes the low RH sample to CAL_1 address 9, the slot calToEditor shows as the low output
    ''' value.
    ''' </summary>
    Private Sub Cal_Low_RH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal_Low_RH.Click
        Dim sngTemp As Single
        'Read set value
        sngTemp = Convert.ToSingle(LowRH_sample.Value)
        'Write value to loop and to memory
        USB_Timeout()
        USB_Busy = True 'Can make conditional
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(1, 9, sngTemp, VendorID, ProductID)
        USB_Busy = 0
    End Sub
    ''' <summary>
    ''' Writes the mid RH sample to CAL_1 address 11, shown by calToEditor as the mid output value.
    ''' </summary>
    Private Sub Cal_Mid_RH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal_Mid_RH.Click
        Dim sngTemp As Single
        'Read set value
        sngTemp = Convert.ToSingle(MidRH_sample.Value)
        'Write value to current loop and to memory
        USB_Timeout()
        USB_Busy = True 'Can make conditional
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(1, 11, sngTemp, VendorID, ProductID)
        USB_Busy = 0
    End Sub
End Class
