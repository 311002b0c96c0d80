''' <summary>
''' Configures and monitors a USB HID device identified by fixed vendor and product IDs, and logs
''' its process readings at a set period. Requests go out through read_data with BLOCK_ADDRESS set
''' first. OnRead gathers the 558-byte reply from successive reports and checks three CRCs.
''' DecodeReply then uses the instruction byte and BLOCK_ADDRESS to fill DATA_VALNOTRA160
''' (configuration) or PROCESS_1 (readings) and refresh the controls. USB_Busy marks an outstanding
''' request and is cleared by a reply, by the one-second Timer1 or by the USB_Timeout counter.
''' EditorToConfig must run before any write or save so the edited values reach DATA_VALNOTRA160.
''' </summary>
Public Class VALNOTRA160M
    ''' <summary>
    ''' Both IDs must match a plugged or unplugged handle before the form reacts, and both are
    ''' passed to every read and write call.
    ''' </summary>
    Const VendorID As Long = &H2047     '8263 HID
    Const ProductID As Long = &H8A1     '2209
    ''' <summary>
    ''' USB_Busy is True while a request is outstanding; DecodeReply, Timer1_Tick and USB_Timeout
    ''' each clear it.
    ''' </summary>
    Private USB_Busy, Active_operation As Boolean
    ''' <summary>
    ''' Form shown again when the user closes this one; it is set to Nothing afterwards, so it is
    ''' re-shown only once.
    ''' </summary>
    Private CallingForm As Object
    Private mlabel As Label()
    Private ConnectedTodevice As Boolean ' Set True if device detected
    Private inmin1, inmax1, inmin2, inmax2 As Decimal
    Private outmin1, outmax1, outmin2, outmax2 As Decimal
    ''' <summary>
    ''' Formatted copies of the latest readings, set in ProcessToEditor and written as the columns
    ''' of each log row.
    ''' </summary>
    Private Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X As String
    Private CH1_link, CH2_Link As Byte
    ''' <summary>
    ''' Flash toggles, each flipped on every tick of its timer so the icon alternates between two
    ''' images.
    ''' </summary>
    Private writeicon, readicon, recordicon, sync As Boolean

    ''' <summary>
    ''' Runs only for closes other than a user close, because FormClosing cancels those; it releases
    ''' the device and stops both data timers.
    ''' </summary>
    Private Sub VALNOTRA160M_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False
    End Sub

    Private Sub VALNOTRA160M_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled and the form is only hidden, so this instance keeps its
        ' state and can be shown again by the caller.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Stop both timers and release the device before hiding, so no scan tick or reply handling
        ' runs while the form is hidden.
        e.Cancel = True
        Timer1.Enabled = False
        Timerscan.Enabled = False
        DisconnectFromHID()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Cleared so a later close re-shows a caller only if one has been set again.
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA160M_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tool_tip As New ToolTip
        If HELP_ON = True Then ToolStripButtonHelp.Visible = True Else ToolStripButtonHelp.Visible = False
        Me.Text = VALNOTRA160_MODEL & " " & VALNOTRA160_TITLE
        ' Fills DATA_VALNOTRA160 with defaults and, through ConfigToEditor, shows them in the
        ' controls before the device is queried.
        DefaultToEditor()
        tool_tip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tool_tip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        ' While loading is True, the offset ValueChanged handlers make the warning item visible.
        loading = True
        ToolStripButtonWrite.Enabled = False : ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False : ToolStripButtonRead.Visible = True
        ToolStripButtonScan.Visible = False : READPROCESS.Enabled = False : READPROCESS.Visible = False
        Panel3.Visible = False
        ToolStripWarning.Visible = False
        tool_tip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ' Raises ScanRate_ValueChanged when the value changes, giving a Timerscan interval of 1 ×
        ' 60000 = 60000 ms.
        ScanRate.Value = 1
        DefaultToEditor()
        ConnectedTodevice = False
        Call ConnectToHID(Me)     ' Check device and enable or disable tool bar buttons.
        loading = False
        USB_Busy = False
        PanelMonitor.Visible = False
        ToolStripWarning.Text = ""
        PanelMonitor.Visible = False
    End Sub
    ''' <summary>
    ''' Copies the tag and two offsets from DATA_VALNOTRA160 into the controls and shows the warning
    ''' item; it runs after file loads, after configuration replies and at the end of
    ''' DefaultToEditor.
    ''' </summary>
    Public Sub ConfigToEditor()
        ToolStripWarning.Visible = True
        If DATA_VALNOTRA160.CH1_Source(0) = 0 Then 'temp & humidity
            'RH
        Else
            'tamp and dewpoint
        End If

        txtTagNumber1.Text = DATA_VALNOTRA160.Tag
        ' Element 0 of input_config_floats holds the humidity offset and element 2 the temperature
        ' offset; the one-decimal string from Format is converted to the control's Value.
        HumidityOffset.Value = Format(DATA_VALNOTRA160.input_config_floats(0), "0.0")
        TemperatureOffset.Value = Format(DATA_VALNOTRA160.input_config_floats(2), "0.0")

    End Sub
    ''' <summary>
    ''' Reverse of ConfigToEditor; the write and both save handlers call it first so the device or
    ''' file gets what is on screen.
    ''' </summary>
    Public Sub EditorToConfig()
        DATA_VALNOTRA160.input_config_floats(0) = HumidityOffset.Value
        DATA_VALNOTRA160.input_config_floats(2) = TemperatureOffset.Value

        ' Every write or save forces CH1_signal(0) and all four CH2_signal entries to 0, whatever
        ' was read or loaded.
        DATA_VALNOTRA160.CH1_signal(0) = 0
        DATA_VALNOTRA160.CH2_signal(0) = 0
        DATA_VALNOTRA160.CH2_signal(1) = 0
        DATA_VALNOTRA160.CH2_signal(2) = 0
        DATA_VALNOTRA160.CH2_signal(3) = 0

        DATA_VALNOTRA160.Tag = txtTagNumber1.Text

    End Sub
    ''' <summary>
    ''' Resets every configuration array to fixed defaults: 16 floats, 8 config ints, 8 modbus ints,
    ''' and four range sets each for CH1 and CH2. It then refreshes the controls. Each Format call
    ''' yields a string that is converted back to the array's element type.
    ''' </summary>
    Private Sub DefaultToEditor()
        DATA_VALNOTRA160.input_config_floats(0) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(1) = Format(1, "0.0")
        DATA_VALNOTRA160.input_config_floats(2) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(3) = Format(1, "0.0")
        DATA_VALNOTRA160.input_config_floats(4) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(5) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(6) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(7) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(8) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(9) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(10) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(11) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(12) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(13) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(14) = Format(0, "0.0")
        DATA_VALNOTRA160.input_config_floats(15) = Format(0, "0.0")

        DATA_VALNOTRA160.config_ints(0) = 0
        DATA_VALNOTRA160.config_ints(1) = 0
        DATA_VALNOTRA160.config_ints(2) = 1
        DATA_VALNOTRA160.config_ints(3) = 0
        DATA_VALNOTRA160.config_ints(4) = 0
        DATA_VALNOTRA160.config_ints(5) = 0
        DATA_VALNOTRA160.config_ints(6) = 0
        DATA_VALNOTRA160.config_ints(7) = 0
        DATA_VALNOTRA160.modbus_ints(0) = 0
        DATA_VALNOTRA160.modbus_ints(1) = 0
        DATA_VALNOTRA160.modbus_ints(2) = 0
        DATA_VALNOTRA160.modbus_ints(3) = 0
        DATA_VALNOTRA160.modbus_ints(4) = 0
        DATA_VALNOTRA160.modbus_ints(5) = 0
        DATA_VALNOTRA160.modbus_ints(6) = 0
        DATA_VALNOTRA160.modbus_ints(7) = 0

        ' Each set pairs a range with a signal span and an error signal; most use 0.000 to 10.000
        ' with error 10.500.
        DATA_VALNOTRA160.CH1_Source(0) = 0
        DATA_VALNOTRA160.CH1_signal(0) = 0
        DATA_VALNOTRA160.CH1_low_Range(0) = Format(0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(0) = Format(100, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(0) = Format(0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(0) = Format(10, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(0) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(1) = 0
        DATA_VALNOTRA160.CH1_signal(1) = 0
        DATA_VALNOTRA160.CH1_low_Range(1) = Format(10, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(1) = Format(90, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(1) = Format(0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(1) = Format(10, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(1) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(2) = 2
        DATA_VALNOTRA160.CH1_signal(2) = 0
        DATA_VALNOTRA160.CH1_low_Range(2) = Format(0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(2) = Format(50, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(2) = Format(0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(2) = Format(10, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(2) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(3) = 3
        DATA_VALNOTRA160.CH1_signal(3) = 0
        DATA_VALNOTRA160.CH1_low_Range(3) = Format(0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(3) = Format(20, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(3) = Format(0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(3) = Format(10, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(3) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(0) = 1
        DATA_VALNOTRA160.CH2_signal(0) = 0
        DATA_VALNOTRA160.CH2_low_Range(0) = Format(0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(0) = Format(50, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(0) = Format(0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(0) = Format(10, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(0) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(1) = 1
        DATA_VALNOTRA160.CH2_signal(1) = 0
        DATA_VALNOTRA160.CH2_low_Range(1) = Format(-30, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(1) = Format(70, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(1) = Format(0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(1) = Format(10, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(1) = Format(10.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(2) = 2
        DATA_VALNOTRA160.CH2_signal(2) = 0
        DATA_VALNOTRA160.CH2_low_Range(2) = Format(0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(2) = Format(50, "0.0")
        ' CH2 set 2 is the exception: range 0 to 50 over signal 4.000 to 20.000, with error signal
        ' 21.500.
        DATA_VALNOTRA160.CH2_low_Signal(2) = Format(4, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(2) = Format(20, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(2) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(3) = 2
        DATA_VALNOTRA160.CH2_signal(3) = 0
        DATA_VALNOTRA160.CH2_low_Range(3) = Format(-30, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(3) = Format(70, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(3) = Format(0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(3) = Format(10, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(3) = Format(10.5, "0.000")
        ' Matches the fallback branch of ProcessToEditor, so the label starts in the same state
        ' that unrecognised readings produce.
        lblLinkPosition.Text = "CH1 Link Position 1 Set"
        ConfigToEditor()
    End Sub


    ''' <summary>
    ''' Shows PROCESS_1 readings in the labels and keeps formatted copies for logging; it runs only
    ''' from DecodeReply when a process reply arrives.
    ''' </summary>
    Private Sub ProcessToEditor()
        data_RH.Text = Format(PROCESS_1.processValue(0), "0.0")
        Data_1X = Format(PROCESS_1.processValue(0), "0.0")
        data_Tamb.Text = Format(PROCESS_1.processValue(1), "0.0")
        Data_2X = Format(PROCESS_1.processValue(1), "0.0")
        data_dew_point.Text = Format(PROCESS_1.processValue(2), "0.0")
        Data_3X = Format(PROCESS_1.processValue(2), "0.0")
        data_deltaT.Text = Format(PROCESS_1.processValue(3), "0.0")
        Data_4X = Format(PROCESS_1.processValue(3), "0.0")
        data_ch1_percent.Text = Format(PROCESS_1.processValue(4), "0.0")
        data_ch1_V.Text = Format(PROCESS_1.processValue(5), "0.000")
        Data_5X = Format(PROCESS_1.processValue(5), "0.000")
        ' Reading 8 is not displayed; it goes only into Data_6X, the sixth log column.
        Data_6X = Format(PROCESS_1.processValue(8), "0.000")

        ' Reading 10 selects the link label. Above 2.2 gives position 4, strictly between 1.9 and
        ' 2.1 gives 3, and strictly between 0.9 and 1.1 gives 2. Anything else gives 1: for
        ' example 2.0 gives 3, while 1.5 or exactly 2.2 gives 1.
        If PROCESS_1.processValue(10) > 2.2 Then
            lblLinkPosition.Text = "CH1 Link Position 4 Set"
        ElseIf PROCESS_1.processValue(10) > 1.9 And PROCESS_1.processValue(10) < 2.1 Then
            lblLinkPosition.Text = "CH1 Link Position 3 Set"
        ElseIf PROCESS_1.processValue(10) > 0.9 And PROCESS_1.processValue(10) < 1.1 Then
            lblLinkPosition.Text = "CH1 Link Position 2 Set"
        Else
            lblLinkPosition.Text = "CH1 Link Position 1 Set"
        End If

    End Sub

    ''' <summary>
    ''' Called by OnRead once a full reply passes all CRC checks; byte 1 of dataInBuff is the
    ''' instruction.
    ''' </summary>
    Public Sub DecodeReply()
        Dim Packet_Type As Byte
        Dim Instruction As Byte
        Dim resp_byte As Byte

        Packet_Type = dataInBuff(0)
        Instruction = dataInBuff(1)

        ' For a data reply, BLOCK_ADDRESS chooses the decoder: 0 means process readings, 1 means
        ' configuration.
        If Instruction = &H68 Then 'ask for Config or Process data reply from IM 16 - Read Process Data

            If BLOCK_ADDRESS = 0 Then
                Call DataInBuffer_Process()
                ProcessToEditor()
                Me.Cursor = Cursors.Default
            ElseIf BLOCK_ADDRESS = 1 Then
                ' After a configuration reply, BLOCK_ADDRESS is set to 0 and a process read is
                ' sent. Every configuration read is therefore followed by a process read, whose
                ' reply is decoded on the process branch.
                DataInBuffer_To_VALNOTRA160_Data_Array()
                ConfigToEditor()
                BLOCK_ADDRESS = 0
                read_data(1, 0, 0, 0, &H40, VendorID, ProductID)
            ElseIf BLOCK_ADDRESS = 2 Then
            End If
            Me.Cursor = Cursors.Default

        ElseIf Instruction = &HFA Then 'Set Passcodes 250
            resp_byte = dataInBuff(2)
            If BLOCK_ADDRESS = 1 Then
                If resp_byte = 1 Then

                Else

                End If

            End If

        ElseIf Instruction = &H92 Then 'Reset 146'
            resp_byte = dataInBuff(2)
            If BLOCK_ADDRESS = 0 Then
                If resp_byte = 1 Then
                Else
                End If

            End If
        ElseIf Instruction = &H97 Then 'Calibration 151'
            resp_byte = dataInBuff(2)
            If BLOCK_ADDRESS = 0 Then
                If resp_byte = 1 Then
                Else

                End If

            End If
        Else

        End If

        ' Cleared for every decoded reply, whatever the instruction, so the next request is
        ' allowed.
        USB_Busy = False
        Me.Cursor = Cursors.Default

    End Sub
    Public Sub OnPlugged(ByVal pHandle As Integer)
        Dim log As New VALNOTRA1750
        Dim log_time As Date = Date.Now
        Dim version As Integer
        ' Events for other devices are ignored; only a matching vendor and product pair changes
        ' the toolbar.
        If hidGetVendorID(pHandle) = VendorID And hidGetProductID(pHandle) = ProductID Then
            ' Get USB version number. Integer. 272 equals version 1.10
            version = hidGetVersion(pHandle)
            ' Only this exact version value enables the device buttons; any other version hides
            ' them and shows "Wrong Device".
            If version = 288 Then
                ToolStripButtonWrite.Enabled = True : ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True : ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True : READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True : ToolStripButtonScan.Enabled = True : ToolStripButtonScan.Visible = True
                ToolStripSeparator1.Visible = True : ToolStripSeparator2.Visible = True
                Panel3.Visible = True
                ToolStripWarning.Text = ""
                ' Blocks the UI thread for 200 ms before the first request is sent.
                System.Threading.Thread.Sleep(200)
                ConnectedTodevice = True
                ' With the link free, it marks a request as outstanding, starts the one-second
                ' timeout and asks for the configuration, which DecodeReply then follows with a
                ' process read. If a request is already pending, the flag is only cleared and
                ' nothing is sent.
                If USB_Busy = False Then
                    USB_Busy = True
                    initiliseUsbTimeout()
                    BLOCK_ADDRESS = 1
                    Call read_data(1, 0, &H1, &H2, 0, VendorID, ProductID)
                Else
                    USB_Busy = False
                End If

                Exit Sub
            Else
                ToolStripButtonWrite.Enabled = False : ToolStripButtonWrite.Visible = False
                ToolStripButtonRead.Enabled = False : ToolStripButtonRead.Visible = False
                READPROCESS.Enabled = False : READPROCESS.Visible = False
                ToolStripButtonScan.Visible = False : ToolStripButtonScan.Enabled = False : ToolStripButtonScan.Visible = False
                ToolStripSeparator1.Visible = False : ToolStripSeparator2.Visible = False
                Panel3.Visible = False
                ToolStripWarning.Text = "Wrong Device"
            End If
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Starts the one-second Timer1. If no reply clears USB_Busy first, its tick does so about a
    ''' second later.
    ''' </summary>
    Public Sub initiliseUsbTimeout()
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub

    ''' <summary>
    ''' Handles each incoming report. Bytes 2 to 63 (62 bytes) are appended to dataInBuff at
    ''' dataReceived, and 9 reports × 62 bytes make the 558-byte reply. Nothing in this class resets
    ''' dataReceived or messageToRead, so once the reply is complete, later reports are ignored
    ''' until other code clears them.
    ''' </summary>
    Public Sub OnRead(ByVal pHandle As Integer)
        Dim i As Short
        Dim CheckSum_Data, CheckSum_Calculated As Long

        ' Any runtime error resumes at the statement after the failing one, so a bad read does not
        ' stop the handler.
        On Error GoTo Bye
        If dataReceived < 558 And messageToRead = False Then
            Call hidRead(pHandle, BufferIn(0))
            For i = 2 To 63
                dataInBuff(dataReceived) = BufferIn(i)
                dataReceived = dataReceived + 1
            Next i
        Else
            Exit Sub
        End If
        If dataReceived = 558 Then 'We have all the data

            ' Three CRCs cover bytes 0–199, 200–399 and 400–549. They are stored high byte first
            ' at 551–552, 553–554 and 555–556; for example, bytes &H12 and &H34 give 18 × 256 + 52
            ' = 4660.
            CheckSum_Calculated = Generate_CRC(dataInBuff, 0, 199)
            CheckSum_Data = dataInBuff(551) * 256 + dataInBuff(552)

            If CheckSum_Calculated <> CheckSum_Data Then
                ' On a mismatch the reply is dropped without decoding. USB_Busy is then left for
                ' Timer1 to clear, and dataReceived stays at 558, so further reports are ignored.
                Exit Sub
            Else
            End If

            CheckSum_Calculated = Generate_CRC(dataInBuff, 200, 399)
            CheckSum_Data = dataInBuff(553) * 256 + dataInBuff(554)

            If CheckSum_Calculated <> CheckSum_Data Then
                Exit Sub
            Else
            End If

            CheckSum_Calculated = Generate_CRC(dataInBuff, 400, 549)
            CheckSum_Data = dataInBuff(555) * 256 + dataInBuff(556)

            If CheckSum_Calculated <> CheckSum_Data Then
                Exit Sub
            Else

            End If
            ' All CRC's are valid else function would have been exited
            messageToRead = True
            Call DecodeReply()
        End If
        Exit Sub
Bye:
        Resume Next
    End Sub
    ''' <summary>
    ''' One-shot timeout: it frees the link and disables itself, so it fires once per
    ''' initiliseUsbTimeout call.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        USB_Busy = False
        Timer1.Enabled = False
        Timer1.Interval = 1000

    End Sub

    Public Sub OnUnplugged(ByVal pHandle As Integer)
        Dim log_time As Date = Date.Now
        If hidGetVendorID(pHandle) = VendorID And hidGetProductID(pHandle) = ProductID Then
            ' Turns off read notification for the device's handle, so OnRead stops receiving
            ' reports after removal.
            Call hidSetReadNotify(hidGetHandle(VendorID, ProductID), False)
            ConnectedTodevice = False
            ' Write and Read stay visible but disabled here, whereas the wrong-device branch of
            ' OnPlugged hides them.
            ToolStripButtonWrite.Enabled = False : ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False : ToolStripButtonRead.Visible = True
            ToolStripButtonScan.Visible = False : ToolStripSeparator1.Visible = False : ToolStripSeparator2.Visible = False
            READPROCESS.Enabled = False : READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False : ToolStripButtonScan.Enabled = False
            Panel3.Visible = False
            ToolStripWarning.Visible = True : ToolStripWarning.Text = ""
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Turns read notification back on for the handle found by the two IDs, so reports reach OnRead
    ''' again.
    ''' </summary>
    Public Sub OnChanged()
        Dim pHandle As Integer
        pHandle = hidGetHandle(VendorID, ProductID)
        Call hidSetReadNotify(hidGetHandle(VendorID, ProductID), True)
    End Sub
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Me.Cursor = Cursors.WaitCursor
        ' Counts towards the periodic release in USB_Timeout; the flag is then set to True
        ' regardless.
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()

        ' BLOCK_ADDRESS 1 sends the reply to the configuration branch of DecodeReply, which then
        ' chains a process read.
        BLOCK_ADDRESS = 1
        Call read_data(1, 0, &H1, &H2, 0, VendorID, ProductID)
        ' The cursor is restored as soon as the request is sent, not when the reply arrives.
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        Active_operation = True
        USB_Busy = True
        initiliseUsbTimeout()

        BLOCK_ADDRESS = 1
        ' Copies the controls into DATA_VALNOTRA160 so the write sends the edited values,
        ' including the forced zero signals.
        EditorToConfig()
        Call write_config_VALNOTRA160(1, VendorID, ProductID)

        Me.Cursor = Cursors.Default
        ' write_data leaves dataReceived at 0 only once the whole configuration has gone out.
        If dataReceived = 0 Then
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else
            MessageBox.Show("Communication failed, please try again")
        End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        USB_Busy = True
        Active_operation = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        ' Readings are blanked first, so a request without a reply leaves the labels empty rather
        ' than showing old values.
        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "
        data_ch1_percent.Text = " "
        data_ch1_percent.Text = " "
        data_ch1_V.Text = " "
        ' BLOCK_ADDRESS 0 routes the reply to DataInBuffer_Process and ProcessToEditor.
        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 64, VendorID, ProductID)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Me.Cursor = Cursors.WaitCursor
        ' Loads DATA_VALNOTRA160 from XML, then refreshes the controls; the working-copy load uses
        ' the same call with True as the first argument.
        get_VALNOTRA160_xml(False, VALNOTRA160_MODEL)
        ConfigToEditor()
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus away from a control being edited lets it commit a typed value before
        ' EditorToConfig reads the controls.
        txtTagNumber1.Focus()
        EditorToConfig()
        Call Save_VALNOTRA160_Xml(False, VALNOTRA160_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA160_xml(True, VALNOTRA160_MODEL)
        ConfigToEditor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ' Red survives hovering, because the WorkingLoad hover handlers only swap black and blue.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig()
        Call Save_VALNOTRA160_Xml(True, VALNOTRA160_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Opens the monitor panel with only the start button showing, and resets the period to 1
    ''' minute (60000 ms).
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Writes the log header row (True flag), sends one process read and logs one data row,
    ''' numbered with EventCount.
    ''' </summary>
    Private Sub start_scan()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo wrong
        log("Event", "% RH", "Temperature °C ", "Dew point °C", "Delta T °C", "Ch1 V out", "Ch2 V out", " ", " ", "", "", True, VALNOTRA160_MODEL, Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green
        USB_Timeout()
        initiliseUsbTimeout()

        Me.Cursor = Cursors.WaitCursor

        data_RH.Text = " "
        data_Tamb.Text = " "
        data_dew_point.Text = " "
        data_deltaT.Text = " "
        data_ch1_percent.Text = " "
        data_ch1_percent.Text = " "
        data_ch1_V.Text = " "
        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)
        ' The row records whatever Data_1X to Data_10X hold at this moment; they change only when
        ' ProcessToEditor decodes a process reply.
        log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA160_MODEL, Supplier_Name)
        EventCount += 1

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Timerscan.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' On any error it stops scanning and restores the icon colour; ButtonScreen_Click still enables
' Timerscan after this returns.
wrong:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        ToolStripButtonScan.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Fires once per period to take and log one reading.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick


        Me.Cursor = Cursors.WaitCursor
        ' The timer is stopped during the request and restarted at the end in every case, so each
        ' period counts from the end of the previous tick.
        Timerscan.Enabled = False
        If USB_Busy = False Then
            USB_Busy = True
            initiliseUsbTimeout()

            Me.Cursor = Cursors.WaitCursor

            data_RH.Text = " "
            data_Tamb.Text = " "
            data_dew_point.Text = " "
            data_deltaT.Text = " "
            data_ch1_percent.Text = " "
            data_ch1_percent.Text = " "
            data_ch1_V.Text = " "
            BLOCK_ADDRESS = 0
            read_data(1, 0, 0, 0, 48, VendorID, ProductID)
            log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA160_MODEL, Supplier_Name)
            EventCount += 1

            Me.Cursor = Cursors.Default
        Else
            ' If a request is still pending, this tick sends nothing and frees the flag, so the
            ' next tick can send; that period's sample is skipped.
            USB_Busy = False
        End If
        Timerscan.Enabled = True

    End Sub
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        ' This sets DATA_1.tag_number only; the device configuration's Tag is taken from the text
        ' box separately, in EditorToConfig.
        DATA_1.tag_number = txtTagNumber1.Text
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' The static counter persists across calls. Calls 1 to 100000 do nothing, and call 100001
    ''' clears USB_Busy and restarts the count.
    ''' </summary>
    Private Sub USB_Timeout()
        Static Long_count As Integer = 0

        Long_count += 1
        If Long_count > 100000 Then
            USB_Busy = False
            Long_count = 0
        End If

    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        ' Timer4 starts the flashing record icon. EventCount is reset, so the first data row
        ' written by start_scan is event 0.
        Timer4.Enabled = True
        EventCount = 0
        Call start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()
    End Sub
    ''' <summary>
    ''' Stops the flashing and the periodic reads, and hides both buttons; the start button comes
    ''' back only through ToolStripButtonScan_Click.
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
        ' Converts minutes to milliseconds: 1 gives 60000 and 2.5 gives 150000; CInt rounds any
        ' fraction of a millisecond.
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Goes through VALNOTRA160M_FormClosing, which hides the form and re-shows the caller.
        Close()
    End Sub

    Private Sub HumidityOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HumidityOffset.ValueChanged
        ' The warning is shown only while loading is True, so changes made during setup raise it
        ' but later user edits do not.
        If loading Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TemperatureOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureOffset.ValueChanged
        If loading Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Alternates two images every tick while the pointer is over Write; MouseLeave stops the
        ' timer and sets the plain image.
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The 200 ms interval gives five image changes per second.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Same flashing scheme for the Read button, driven by Timer3.
        If readicon Then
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
        ' Flashes the scan button while recording; the interval is not set in this class.
        If recordicon Then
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

    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub

    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Rotates between two warning images. Timer5 is enabled again on every visibility change
        ' and is never disabled in this class.
        If sync Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        ' Runs whether the item was shown or hidden.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub


    ''' <summary>
    ''' Decodes the 16 process readings from dataInBuff at offsets 4, 8, …, 64 (4 + 4 × n); bytes 0
    ''' and 1 hold the packet type and instruction.
    ''' </summary>
    Private Sub DataInBuffer_Process()
        Dim Scan_number As Integer

        On Error GoTo wrong

        ' Zeroed first, so if decoding fails partway, the readings not yet reached stay 0 rather
        ' than keeping values from an earlier reply.
        ReDim PROCESS_1.processValue(15)

        For Scan_number = 0 To 15
            PROCESS_1.processValue(Scan_number) = 0
        Next Scan_number

        For Scan_number = 0 To 15
            PROCESS_1.processValue(Scan_number) = TransferByteArray2Float((Scan_number * 4) + 4, dataInBuff)
        Next Scan_number
        Exit Sub
wrong:
        ' After an error, the readings already decoded are kept, and ProcessToEditor still shows
        ' the array.
        MessageBox.Show("error reading process")
        Exit Sub

    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' Hover swaps to the blue image; MouseLeave restores the plain one.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
