' Event handlers for one HID configuration device: detecting when it is plugged in or removed,
' receiving its replies, and driving the toolbar, scan-logging and calibration panels of the form.
' A plug-in reads the hardware version and shows the single- or dual-output layout, then can start
' a configuration read. Incoming reports are gathered into dataInBuff until 558 bytes have
' arrived; DecodeReply runs only after three CRC-checked blocks match. Every USB operation sets
' USB_Busy and starts Timer1, whose first tick clears the flag, and BLOCK_ADDRESS is set before
' each read_data, write or calibration call. The loading flag decides whether edits show
' ToolStripWarning or reset output ranges.
Imports System
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports SysaRex.HIDDLLInterface
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

Imports DotNetUpdater

Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

#Region "USB communications code"

    ''' <summary>
    ''' Runs on a HID arrival event; only a device whose vendor and product IDs match VendorID and
    ''' ProductID changes the form, and any other device is ignored.
    ''' </summary>
    Public Sub OnPlugged(ByVal pHandle As Integer)
        Dim Read As New VALNOTRA1750
        Dim t As DateTime = DateTime.Now           ' get current time from computer

        ' The two ID tests use And, not AndAlso, so both hidGet calls run even when the vendor ID
        ' already differs.
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then

            ' Read notifications stay off for the handle of this fixed ID pair while the form is
            ' rebuilt and the user is asked; OnChanged turns them back on with True.
            HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2209), False)

            ' ConnectedTodevice stays False while the layout changes, and only the single and dual
            ' branches set it True again, so an unrecognised version leaves it False.
            ConnectedTodevice = False
            ' CHECK NO OF OUTPUTS
            version = HIDDLLInterface.hidGetVersion(pHandle)

            ' The version word picks the layout: 256 gives the single-output form, 257 the
            ' dual-output form, and any other value is treated as a wrong device.
            If version = 256 Then
                CHANNELS = " Single Channel"
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Single Output Version"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                ToolStripButtonScan.Visible = True
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
                SingTb = 1
                DualTb = 0

                ' Both tabs are removed before one is added back, so the tab control never holds
                ' the same page twice, whatever layout came before.
                TabControl1.TabPages.Remove(DualTab)
                TabControl1.TabPages.Remove(SingTab)


                ' This parses as (SingTb = 1) = True, so it is the same test as SingTb = 1; the
                ' flag goes back to 0 once the page has been added.
                If SingTb = 1 = True Then
                    TabControl1.TabPages.Add(SingTab)
                    SingTb = 0
                End If

                channel_select.Visible = False
                Panel_sensor_data.Visible = True
                CH1_Out_Panel.Visible = True
                Ch2_out_panel.Visible = False
                Panel_CH2_Cal.Visible = False
                PanelTag.Visible = True
                PanelOffset.Visible = True
                ToolStripWarning.Text = ""

                'Process bar section
                PanelLink4.BackColor = Color.WhiteSmoke

                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke

                ' Each branch selects the second page of TabControl2, since the index is
                ' zero-based.
                TabControl2.SelectTab(1)

                PanelLink1.BackColor = Color.WhiteSmoke

                ' The 200 ms pause blocks the UI thread before the device is marked connected.
                Thread.Sleep(200)

                ConnectedTodevice = True

            ElseIf version = 257 Then
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Dual Output Version"
                CHANNELS = " Dual Channel"
                channel_select.Visible = False

                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                ToolStripButtonScan.Visible = True
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
                Panel_sensor_data.Visible = True
                CH1_Out_Panel.Visible = True

                SingTb = 0
                DualTb = 1

                TabControl1.TabPages.Remove(DualTab)
                TabControl1.TabPages.Remove(SingTab)


                If DualTb = 1 = True Then
                    TabControl1.TabPages.Add(DualTab)
                    DualTb = 0
                End If
                Ch2_out_panel.Visible = True
                Panel_CH2_Cal.Visible = True
                PanelTag.Visible = True
                PanelOffset.Visible = True
                ToolStripWarning.Text = ""


                'Process bar section
                PanelLink4.BackColor = Color.WhiteSmoke

                TabControl2.SelectTab(1)
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.WhiteSmoke
                Thread.Sleep(200)
                ConnectedTodevice = True

            Else
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Wrong Device Connected"
                CHANNELS = " Wrong Device"
                ' Both flags are set so that both the single and the dual tab stay visible while
                ' the toolbar actions and data panels are hidden.
                SingTb = 1
                DualTb = 1

                TabControl1.TabPages.Remove(DualTab)
                TabControl1.TabPages.Remove(SingTab)

                If SingTb = 1 = True Then
                    TabControl1.TabPages.Add(SingTab)
                    SingTb = 0
                End If
                If DualTb = 1 = True Then
                    TabControl1.TabPages.Add(DualTab)
                    DualTb = 0
                End If

                ToolStripButtonWrite.Enabled = False
                ToolStripButtonWrite.Visible = False
                ToolStripButtonRead.Enabled = False
                ToolStripButtonRead.Visible = False
                READPROCESS.Enabled = False
                READPROCESS.Visible = False
                ToolStripButtonScan.Visible = False
                ToolStripButtonScan.Enabled = False
                ToolStripButtonScan.Visible = False
                ToolStripSeparator1.Visible = False
                ToolStripSeparator2.Visible = False
                Ch2_out_panel.Visible = False
                Panel_sensor_data.Visible = False
                CH1_Out_Panel.Visible = False
                Ch2_out_panel.Visible = False
                Panel_CH2_Cal.Visible = False
                PanelTag.Visible = False
                PanelOffset.Visible = False

                'Process bar section
                PanelLink4.BackColor = Color.WhiteSmoke
                TabControl2.SelectTab(1)
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.WhiteSmoke
                channel_select.Visible = True

            End If

            ' ask user if they would like to read to the application from the device
            intResponse = MsgBox( _
                                "Device connecting, do you wish to read the device into the configuration form?", _
                               MsgBoxStyle.YesNo Or _
                              MsgBoxStyle.Question, _
                "New Device Has Connected")

            ' Choosing No leaves the device connected but unread; ToolStripWarning is shown so the
            ' user knows the form does not hold the device contents.
            If intResponse = vbNo Then
                MessageBox.Show("Device connected but not read")
                channel_select.Visible = False
                ToolStripSeparator10.Visible = True
                ToolStripWarning.Visible = True

                Exit Sub
            End If
            ' The read goes ahead only when no USB operation is pending; otherwise the busy flag
            ' is just cleared, so the next plug-in event or a Read click can proceed.
            If Not USB_Busy Then
                ToolStripSeparator10.Visible = False
                channel_select.Visible = False
                Me.Cursor = Cursors.WaitCursor
                ' USB_Timeout only advances its own counter here and clears USB_Busy every
                ' 100001st call; Timer1 is what normally clears the flag.
                USB_Timeout()
                USB_Busy = True
                initiliseUsbTimeout()              ' call timer USB function
                BLOCK_ADDRESS = 1
                ' Same configuration read as the Read button: BLOCK_ADDRESS 1 with the same
                ' read_data arguments.
                read_data(1, 0, 1, 2, 0, VendorID, ProductID)
                Me.Cursor = Cursors.Default
                ToolStripWarning.Visible = False
            Else
                USB_Busy = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Arms Timer1 so that USB_Busy is cleared by its first tick about one second later, which
    ''' keeps a stalled transfer from blocking later operations.
    ''' </summary>
    Sub initiliseUsbTimeout()
        ' read timer and counter
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub
    ''' <summary>
    ''' Called once per incoming HID report; each report adds 62 payload bytes to dataInBuff, and
    ''' the full reply is nine reports, because 9 × 62 = 558.
    ''' </summary>
    Public Sub OnRead(ByVal pHandle As Integer)
        On Error GoTo ERROR_OnRead
        ' On read event

        Dim checkcount As Int16
        ' Both values hold 16-bit CRCs: checksum is computed here and checkin is read from the
        ' reply.
        Dim checksum As Long ' build own check sum
        Dim checkin As Long ' CRC In message

        ' check data recieved less than 558 bytes of data buffer
        If dataReceived < 558 And Not messageToRead Then
            ' read each byte of buffer bytes 2 - 63  as report ID is already set to 0 when initilized and will be automaticaly filled in by system
            HidRead(pHandle, BufferIn(0))
            ' Bytes 0 and 1 of BufferIn are skipped and bytes 2 to 63 are copied, which is 62
            ' bytes; after eight reports dataReceived is 496 and the ninth brings it to 558.
            For checkcount = 2 To 63
                dataInBuff(dataReceived) = BufferIn(checkcount)
                dataReceived += 1
            Next

        Else
            ' Reached when the buffer is already full or an earlier reply has not yet been handled
            ' (messageToRead True), so extra reports are dropped without being stored.
            Exit Sub ' cancel sub as loading data to the inbuff must have stopped
            ' as buffer is over flowing
            ' therefore exit sub
        End If

        ' check no of bytes by the receive count
        If dataReceived = 558 Then
            ' Check block Data Block 1 , bytes 0 - 199 , 551,552 are Check sum

            checksum = crc.Generate_CRC(dataInBuff, 0, 199)
            ' Each stored CRC is big-endian, high byte first: bytes 0x12 and 0x34 give 0x12 × 256
            ' + 0x34 = 4660.
            checkin = dataInBuff(551) * 256 + dataInBuff(552)
            If checksum = checkin Then
                ' passed check proceed to block 2
            Else
                ' failed check end sub and bin data as corrupt
                Exit Sub
            End If
            ' Check block Data Block 2 , bytes 200 - 399 , 553,554 are Check sum
            checksum = crc.Generate_CRC(dataInBuff, 200, 399)
            checkin = dataInBuff(553) * 256 + dataInBuff(554)
            ' If any block fails, the Sub leaves with messageToRead still False and dataReceived
            ' at 558, so the first test also drops later reports.
            If checksum = checkin Then
                ' passed check proceed to block 3
            Else
                ' failed check end sub and bin data as corrupt
                Exit Sub
            End If
            ' Check block Data Block 3 , bytes 400 - 549 , 555,556 are Check sum
            checksum = crc.Generate_CRC(dataInBuff, 400, 549)
            checkin = dataInBuff(555) * 256 + dataInBuff(556)
            If checksum = checkin Then
                ' passed check proceed to decode bytes back into user variables
            Else
                ' failed check end sub and bin data as corrupt
                Exit Sub
            End If
            ' set received flag to true as whole data array read 
            messageToRead = True
            ' Only runs after all three blocks pass, so DecodeReply never sees a partly received
            ' or mismatched reply.
            DecodeReply()
        End If

        Exit Sub
' Any runtime error inside OnRead resumes at the statement after the one that failed, so an error
' never leaves the handler.
ERROR_OnRead:
        Resume Next

    End Sub
    ''' <summary>
    ''' One-shot timeout: the first tick clears USB_Busy and disables the timer, so it fires again
    ''' only when initiliseUsbTimeout or start_scan enables it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        USB_Busy = False
        Timer1.Enabled = False

        ' read timer and counter
        Timer1.Interval = 1000
    End Sub
    Public Sub OnUnplugged(ByVal pHandle As Integer)
        ' Removal of any other HID device is ignored; only the device matching VendorID and
        ' ProductID resets the form.
        If Not ((HIDDLLInterface.hidGetVendorID(pHandle) = VendorID) And (HIDDLLInterface.hidGetProductID(pHandle) = ProductID)) Then Exit Sub

        TextBoxType.Text = Customise.VALNOTRA160_MODEL & " No Device Connected"
        ToolStripButtonWrite.Enabled = False
        ' Read and Write stay visible but disabled after removal, while Scan and the live-read
        ' button are hidden.
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripButtonScan.Visible = False
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False

        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False
        ' The warning is made visible and then hidden again a few lines down, so after an unplug
        ' it ends hidden with empty text.
        ToolStripWarning.Visible = True
        ToolStripWarning.Text = ""


        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False
        ToolStripWarning.Visible = False
        PanelTag.Visible = False
        PanelOffset.Visible = False

        'Process bar section
        ListBox1.Items.Clear()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        Panel5.BackColor = Color.White

        ' Setting both flags brings back both tabs, the same layout the wrong-device branch of
        ' OnPlugged shows.
        SingTb = 1
        DualTb = 1
        channel_select.Visible = True


        TabControl1.TabPages.Remove(DualTab)
        TabControl1.TabPages.Remove(SingTab)

        If SingTb = 1 = True Then
            TabControl1.TabPages.Add(SingTab)
            SingTb = 0
        End If
        If DualTb = 1 = True Then
            TabControl1.TabPages.Add(DualTab)
            DualTb = 0
        End If

    End Sub
    ''' <summary>
    ''' Turns read notifications back on for the handle of the same fixed ID pair that OnPlugged
    ''' silenced, so OnRead events resume.
    ''' </summary>
    Public Sub OnChanged()

        Dim Custom_Handle As Integer

        Custom_Handle = hidGetHandle(8263, 2209)
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2209), True)

    End Sub

    ''' <summary>
    ''' Reads the full configuration from the device; the reply comes back through OnRead and
    ''' DecodeReply.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        'USB read
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()

        USB_Busy = True
        initiliseUsbTimeout()
        ' BLOCK_ADDRESS 1 marks a configuration transfer, while the live-reading and calibration
        ' paths use 0.
        BLOCK_ADDRESS = 1
        read_data(1, 0, 1, 2, 0, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub

    ''' <summary>
    ''' EditorToConfig runs before write_config_VALNOTRA160 so the device receives what is currently on
    ''' screen.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        ' Active_operation is set here and in the live-read handler before the transfer starts.
        Active_operation = True
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        EditorToConfig()
        ' EditorToConfig has just copied the editor into the configuration, so the device receives
        ' exactly what the form shows.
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
    ''' <summary>
    ''' Takes one live reading from the device (BLOCK_ADDRESS 0, last read_data argument 64, where
    ''' the scan path passes 48).
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()


        USB_Busy = True
        Active_operation = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        ' Display fields are blanked before the read, so a reading that never arrives leaves them
        ' empty rather than showing old values.
        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "
        data_ch1_mA.Text = " "
        data_ch2_mA.Text = " "
        Raw_RH.Text = ""
        Raw_Temp.Text = ""
        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 64, VendorID, ProductID)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' The False argument and the model name plus CHANNELS ("Single Channel", "Dual Channel" or
    ''' "Wrong Device") are passed on to get_VALNOTRA160_xml; the loaded configuration is then
    ''' copied into the editor.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Me.Cursor = Cursors.WaitCursor
        Call get_VALNOTRA160_xml(False, VALNOTRA160_MODEL & CHANNELS)
        ConfigToEditor()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus makes the control being edited lose it, which in WinForms commits text
        ' typed into a NumericUpDown to its Value before EditorToConfig reads it.
        txtTagNumber1.Focus()
        EditorToConfig()
        Save_VALNOTRA160_Xml(False, VALNOTRA160_MODEL & CHANNELS)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub


    ''' <summary>
    ''' Same as the file load but with True as the first argument, followed by the unsaved-change
    ''' warning.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA160_xml(True, VALNOTRA160_MODEL & CHANNELS)
        ConfigToEditor()
        Me.Cursor = Cursors.Default
        ' display click warning
        ToolStripWarning.Visible = True
    End Sub
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' After a working save, the working-load button text turns red.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig()
        Save_VALNOTRA160_Xml(True, VALNOTRA160_MODEL & CHANNELS)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

    ''' <summary>
    ''' Only opens the monitor panel with the Record button; sampling starts when ButtonScreen is
    ''' clicked.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ' The scan rate is reset to 1, and ScanRate_ValueChanged turns that into a one-minute
        ' Timerscan interval whenever the value actually changes.
        ScanRate.Value = 1
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Writes the log header row, takes the first sample at once and then enables Timerscan for the
    ''' rest; an error disables Timerscan, which ButtonScreen_Click uses to tell that the start
    ''' failed.
    ''' </summary>
    Private Sub start_scan()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo LogError

        ' The True flag marks this call as the header row; each data row later passes False with
        ' the same model and supplier arguments.
        Call log("Event", "% RH", "Temperature °C ", "Dew point °C", "Delta T °C", "Ch1 mA out", "Ch2 mA out", " ", " ", "", "", True, Customise.VALNOTRA160_MODEL, Customise.Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green

        USB_Timeout()              ' call timer USB function
        initiliseUsbTimeout()

        Me.Cursor = Cursors.WaitCursor
        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "
        data_ch1_mA.Text = " "
        data_ch2_mA.Text = " "
        Raw_RH.Text = ""
        Raw_Temp.Text = ""

        BLOCK_ADDRESS = 0
        ' The reading is taken before the log call so that the Data_1X to Data_10X values it
        ' writes belong to this sample.
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)

        log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, Customise.VALNOTRA160_MODEL, Customise.Supplier_Name)
        ' EventCount was reset to 0 by ButtonScreen_Click, so the first row is event 0 and each
        ' later sample adds one.
        EventCount += 1
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Timerscan.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Any error in start_scan lands here: the cursor is restored and scanning stays off.
LogError:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Timerscan left disabled is the sign ButtonScreen_Click checks to abandon the switch to
        ' recording mode.
        Timerscan.Enabled = False

        ToolStripButtonScan.ForeColor = Color.Black

    End Sub


    ''' <summary>
    ''' Takes one scheduled sample and writes it to the log; the timer is disabled during the work
    ''' and enabled again at the end, so the next interval counts from after this sample.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Me.Cursor = Cursors.WaitCursor
        Timerscan.Enabled = False
        ' When a transfer is still pending, this tick skips its sample and only clears USB_Busy,
        ' so the following tick can take one.
        If Not (USB_Busy) Then

            USB_Busy = True
            initiliseUsbTimeout()              ' call timer USB function
            Me.Cursor = Cursors.WaitCursor
            data_RH.Text = " "
            data_Tamb.Text = " "
            data_dew_point.Text = " "
            data_deltaT.Text = " "
            data_ch1_mA.Text = " "
            data_ch2_mA.Text = " "
            Raw_RH.Text = ""
            Raw_Temp.Text = ""
            BLOCK_ADDRESS = 0
            read_data(1, 0, 0, 0, 48, VendorID, ProductID)
            log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, Customise.VALNOTRA160_MODEL, Customise.Supplier_Name)

            EventCount += 1


            Me.Cursor = Cursors.Default

        Else

            USB_Busy = False

        End If
        'restart timerscan to hit next sample time
        Timerscan.Enabled = True

    End Sub

    ''' <summary>
    ''' The tag is copied into DATA_1 on every keystroke, so DATA_1.tag_number always holds the text
    ''' box contents, and the form is marked as changed.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged

        DATA_1.tag_number = txtTagNumber1.Text
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' A counting fallback for the busy flag: every call adds one, and the flag is cleared and the
    ''' count reset only when the count passes 100000, that is on call 100001.
    ''' </summary>
    Private Sub USB_Timeout()

        ' function to use a counter to clear a busy flag
        ' this routine can be called when ever required
        Static USBcount As Integer = 0

        ' The Static counter keeps its value between calls for the life of the form, so the calls
        ' from every handler count toward the same limit.
        USBcount += 1
        If USBcount > 100000 Then
            USB_Busy = False
            USBcount = 0

        End If

    End Sub

    ''' <summary>
    ''' Starts recording; the panel switches to the Halt button only if start_scan left Timerscan
    ''' running.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0

        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black

        ' A failed start leaves Timerscan off, so Timer4 is switched back off and the Record
        ' button stays on screen.
        If Not Timerscan.Enabled Then
            Timer4.Enabled = False
            Exit Sub
        End If
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "Recording"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()


    End Sub

    ''' <summary>
    ''' Stops recording: both timers are disabled and the monitor panel is hidden, and EventCount is
    ''' reset for the next run.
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

    ''' <summary>
    ''' The rate is in minutes: a value of 1 gives 60000 ms and 5 gives 300000 ms between samples.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' set screen update timer in this sub
        Timerscan.Interval = ScanRate.Value * 60000

    End Sub

    ''' <summary>
    ''' Closes the form only after the user confirms.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        intResponse = MsgBox( _
            "Do you wish to exit the configuration screen?", _
            MsgBoxStyle.YesNo Or _
            MsgBoxStyle.Question, _
            "Exit Form?")

        If intResponse = vbNo Then
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' Resets the channel 1 range defaults when the user changes the output source, but not while
    ''' loading is True.
    ''' </summary>
    Private Sub cboCh1OutputSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CH1OutputSelect.SelectedIndexChanged
        If loading = False Then

            ' Index 0 gives a humidity output with limits 0 to 100 and a default span of 0 to 100;
            ' any other index gives temperature with limits -30 to 100 and a default of 0 to 50.
            If CH1OutputSelect.SelectedIndex = 0 Then
                ' output is humidity
                Ch1Lowrange.Value = 0
                ' The high value is set to 10 first, a value inside both the humidity and
                ' temperature limits, before Minimum and Maximum change.
                Ch1HighRange.Value = 10
                Ch1HighRange.Minimum = 0
                Ch1HighRange.Maximum = 100
                Ch1HighRange.Value = 100
            Else
                ' output is temp
                Ch1Lowrange.Value = 0
                Ch1HighRange.Value = 10
                Ch1HighRange.Minimum = -30
                Ch1HighRange.Maximum = 100
                Ch1HighRange.Value = 50

            End If

        End If
    End Sub

    ''' <summary>
    ''' Does the same for the LK1 source: index 0 gives limits 0 to 100 with a high value of 100,
    ''' any other index gives limits -40 to 100 with a high value of 50.
    ''' </summary>
    Private Sub cboCh2OutputSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lk1Source.SelectedIndexChanged
        If loading = False Then
            If Lk1Source.SelectedIndex = 0 Then
                ' output is dewpoint
                LK1LowRange.Value = 0
                LK1HighRange.Value = 10
                LK1HighRange.Minimum = 0
                LK1HighRange.Maximum = 100
                LK1HighRange.Value = 100
            Else
                ' output is deltaT
                LK1LowRange.Value = 0
                LK1HighRange.Value = 10
                LK1HighRange.Minimum = -40
                LK1HighRange.Maximum = 100
                LK1HighRange.Value = 50
            End If
        End If
    End Sub

    ''' <summary>
    ''' This and the matching value-changed handlers below only show the unsaved-change warning, and
    ''' only while loading is True.
    ''' </summary>
    Private Sub Ch2LK3LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3LowRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The low-range minimum follows the channel 1 output type each time the value changes: 0 for
    ''' humidity (index 0), -30 otherwise.
    ''' </summary>
    Private Sub Ch1Lowrange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Lowrange.ValueChanged

        If CH1OutputSelect.SelectedIndex = 0 Then
            Ch1Lowrange.Minimum = 0
        Else
            Ch1Lowrange.Minimum = -30
        End If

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

    Private Sub CH2LK1SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK1Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK2HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK2SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK2Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True

    End Sub

    Private Sub Ch2LK2ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK2ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK3HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK3HighRange.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK3SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK3Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

    Private Sub CH2LK4SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub CH2LK4Signalhigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub Ch2LK4ErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LK4ErrorSignal.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub

    Private Sub HumidityOffset_AutoSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HumidityOffset.AutoSizeChanged

    End Sub

    Private Sub HumidityOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HumidityOffset.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub
    Private Sub TemperatureOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureOffset.ValueChanged
        If loading = True Then ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' All four calibration buttons start hidden; a 4 mA or 20 mA preset is what brings the
    ''' matching pair into view.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        CalCH1_4mA.Visible = False
        CalCH1_20mA.Visible = False
        CalCH2_4mA.Visible = False
        CalCH2_20mA.Visible = False
        PanelCalibration.Visible = True
    End Sub
    ''' <summary>
    ''' Leaving calibration calls cmdReadCal_Click with sender 1 before the panel closes.
    ''' </summary>
    Private Sub ExitCal_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        ' on exit re read the data section , read the config automaticaly
        cmdReadCal_Click(1, Nothing)
        PanelCalibration.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the defaults into the editor and then runs the normal write path, so EditorToConfig
    ''' sends the defaults to the device.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        DefaultToEditor()
        ToolStripButtonWrite_Click(1, Nothing)

    End Sub


    ''' <summary>
    ''' Sends the 4 mA preset, then shows the 4 mA calibration buttons for both channels and hides
    ''' the 20 mA ones so only the matching points can be entered.
    ''' </summary>
    Private Sub PresetCH1_4mA_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_4mA.Click
        CalCH1_20mA.Visible = False
        CalCH2_20mA.Visible = False
        USB_Timeout()              ' call timer USB function

        USB_Busy = True
        initiliseUsbTimeout()              ' call timer USB function
        BLOCK_ADDRESS = 0

        ' The preset value is passed to write_preset as it stands, with BLOCK_ADDRESS 0.
        write_preset(1, 11605, VendorID, ProductID)
        ' USB_Busy is cleared as soon as the call returns instead of waiting for the Timer1 tick.
        USB_Busy = False
        CalCH1_4mA.Visible = True
        CalCH2_4mA.Visible = True
    End Sub
    ''' <summary>
    ''' The 20 mA counterpart: the 20 mA buttons are shown and the 4 mA ones hidden around the
    ''' write_preset call.
    ''' </summary>
    Private Sub PresetCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_20mA.Click

        CalCH1_20mA.Visible = True
        CalCH2_20mA.Visible = True

        USB_Timeout()              ' call timer USB function

        USB_Busy = True
        initiliseUsbTimeout()              ' call timer USB function
        BLOCK_ADDRESS = 0


        write_preset(1, 58026, VendorID, ProductID)
        USB_Busy = False
        CalCH1_4mA.Visible = False
        CalCH2_4mA.Visible = False

    End Sub

    ''' <summary>
    ''' Accepts 3.8 to 4.2 mA, which is 0.2 either side of 4 mA. An empty box is filled with 4.000
    ''' for the next click. On success the button hides, so each point is stored once per
    ''' preset, and the box is cleared for the next channel.
    ''' </summary>
    Private Sub CalCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_4mA.Click

        Dim sample_save As Single
        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "4.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub

        End If
        If IsNumeric(txtCalSample.Text) Then sample_save = CSng(txtCalSample.Text) Else sample_save = 0

        If sample_save > 4.2 Or sample_save < 3.8 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        Else

            USB_Timeout()              ' call timer USB function

            USB_Busy = True
            initiliseUsbTimeout()              ' call timer USB function
            BLOCK_ADDRESS = 0

            ' Channel 1 at 4 mA is stored with arguments 1 and 0; the channel 2 and 20 mA handlers
            ' pass 2, 16 and 1, 1.
            write_cal(1, 0, sample_save, VendorID, ProductID)
            USB_Busy = False
            CalCH1_4mA.Visible = False
            txtCalSample.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same checks as the channel 1 4 mA handler: an empty box is filled with 4.000, and text that
    ''' is not numeric becomes 0 and is rejected as out of range.
    ''' </summary>
    Private Sub CalCH2_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_4mA.Click
        Dim sample_save As Single
        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "4.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub

        End If
        ' For example, "3.95" lies within 3.8 to 4.2 and is sent, while "4.25" or "abc" shows the
        ' out-of-range message.
        If IsNumeric(txtCalSample.Text) Then sample_save = CSng(txtCalSample.Text) Else sample_save = 0

        If sample_save > 4.2 Or sample_save < 3.8 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        Else

            USB_Timeout()              ' call timer USB function

            USB_Busy = True
            initiliseUsbTimeout()              ' call timer USB function
            BLOCK_ADDRESS = 0

            ' On success only the channel 2 button hides, so each 4 mA point is stored once for
            ' each preset.
            write_cal(2, 16, sample_save, VendorID, ProductID)
            USB_Busy = False
            CalCH2_4mA.Visible = False
            txtCalSample.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The 20 mA point for channel 1 uses a wider window of 19.7 to 20.3, which is 0.3 either side
    ''' of 20, and fills an empty box with 20.000.
    ''' </summary>
    Private Sub CalCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_20mA.Click
        Dim sample_save As Single
        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub


        End If
        If IsNumeric(txtCalSample.Text) Then sample_save = CSng(txtCalSample.Text) Else sample_save = 0

        ' A non-numeric entry has become 0 by this point and fails the lower bound, so it is
        ' rejected like any other out-of-range value.
        If sample_save > 20.3 Or sample_save < 19.7 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        Else

            USB_Timeout()              ' call timer USB function

            USB_Busy = True
            initiliseUsbTimeout()              ' call timer USB function
            BLOCK_ADDRESS = 0

            ' Passes 1 and 1 to write_cal, then hides the button and clears the box for the next
            ' point.
            write_cal(1, 1, sample_save, VendorID, ProductID)
            USB_Busy = False
            CalCH1_20mA.Visible = False
            txtCalSample.Text = ""
        End If
    End Sub
End Class
