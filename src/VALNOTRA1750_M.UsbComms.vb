Imports System.Threading

Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies one channel's editor controls into its configuration record: channel 1 goes to
    ''' Globals.DATA_1, channel 2 to Globals.DATA_2, and any other value copies nothing.
    ''' ToolStripButtonWrite_Click calls it for both channels before sending the configuration.
    ''' </summary>
    Sub EditorToConfig(ByVal channel As Byte)
        Dim X, Y As Decimal
        Dim I As Byte
        Dim I2, i3, i4, i5, i6 As Integer
        ' DATA_1.inputInt(0) is cleared on every call, whatever channel is passed and even while
        ' loading, so a call for channel 2 also changes channel 1's record.
        Globals.DATA_1.inputInt(0) = 0

        ' DefaultToEditor sets loading to True while it fills the records, and during that time
        ' this method copies nothing back from the controls.
        If Not loading Then
            ' The resolution index is kept only in DATA_1, whichever channel is being copied.
            Globals.DATA_1.expantionInt(1) = CboResolution.SelectedIndex
            If channel = 1 Then

                Globals.DATA_1.inputString = "VALNOTRA1750"
                Globals.DATA_1.tag_number = txtTagNumber1.Text
                ' Channel one 
                If RadButtIn1mA.Checked = True Then
                    ' The input type is coded as 4 when the mA radio button is checked and 5
                    ' otherwise. DefaultToEditor starts both channels at 4.
                    Globals.DATA_1.inputInt(3) = 4
                Else
                    Globals.DATA_1.inputInt(3) = 5
                End If
                ' outAnaInt(3) holds the preset flag as 0 or 1, and mathValue(0) holds the preset
                ' value itself.
                If SetInPresetCh1.Checked = False Then
                    Globals.DATA_1.outAnaInt(3) = 0
                Else
                    Globals.DATA_1.outAnaInt(3) = 1
                End If

                Globals.DATA_1.mathValue(0) = PresetInCh1.Value
                ' Convert.ToInt32 rounds a Decimal to the nearest whole number, with halves going
                ' to the even one. For example, a damping of 2.5 is stored as 2 and 3.5 as 4.
                Globals.DATA_1.outAnaInt(4) = System.Convert.ToInt32(DampingRise1.Value)
                Globals.DATA_1.outAnaInt(5) = System.Convert.ToInt32(DampingFall1.Value)

                Globals.DATA_1.inputInt(1) = 0
                ' The segment count in inputInt(2) sets how many grid rows the loop below reads.
                ' It is also the index into the min and max process range lookups.
                Globals.DATA_1.inputInt(2) = System.Convert.ToInt32(Segments1.Value)
                Globals.DATA_1.unitsString = txtIn1ProcessUnits.Text
                Globals.DATA_1.outAnaInt(1) = cboOut1Source.SelectedIndex
                ' Equal low and high values would give a zero output span. Both controls are then
                ' reset to the low control's Minimum and Maximum before their values are stored,
                ' so setting 50 and 50 becomes the full range.
                If ProcessOut1low.Value = ProcessOut1high.Value Then

                    MessageBox.Show("channel 1 output high/low range set to the same value, full range set")

                    ProcessOut1high.Value = ProcessOut1low.Maximum
                    ProcessOut1low.Value = ProcessOut1low.Minimum
                    Refresh()
                End If
                ' outAnaValue(0) and (1) take the process span and outAnaValue(4) and (5) the
                ' output signal span. Entries (2) and (3) are cleared with Nothing.
                Globals.DATA_1.outAnaValue(0) = ProcessOut1low.Value
                Globals.DATA_1.outAnaValue(1) = ProcessOut1high.Value
                Globals.DATA_1.outAnaValue(2) = Nothing
                Globals.DATA_1.outAnaValue(3) = Nothing
                ' ProcessToEditor reads this same outAnaInt(0) to choose between the 21.5 mA clamp
                ' and the 10.5 V clamp and the matching unit label.
                If RadButtOut1mA.Checked = True Then
                    Globals.DATA_1.outAnaInt(0) = 0
                Else
                    Globals.DATA_1.outAnaInt(0) = 1
                End If
                Globals.DATA_1.outAnaValue(4) = upDownOut1Low.Value
                Globals.DATA_1.outAnaValue(5) = UpDownOut1High.Value

                ' Entries 0 to 47 are zeroed first, so a table with fewer segments than before
                ' leaves no pairs from the earlier table behind.
                For I2 = 0 To 47
                    Globals.DATA_1.inputLin(I2) = 0
                Next
                ' Grid row n becomes the pair inputLin(2n) and inputLin(2n+1). For example, 3
                ' segments fill entries 0 to 5. The grid must have at least inputInt(2) rows,
                ' because Rows(i3) is read for each index up to the count minus 1.
                I = 0
                For i3 = 0 To Globals.DATA_1.inputInt(2) - 1
                    X = DataGridChannel1.Rows(i3).Cells(0).Value
                    Y = DataGridChannel1.Rows(i3).Cells(1).Value
                    Globals.DATA_1.inputLin(I) = X
                    Globals.DATA_1.inputLin(I + 1) = Y
                    I = I + 2
                Next 'i3

                'remember the change
                ProcessLowRange1 = Globals.VALNOTRA1750_min_process_1(Globals.DATA_1.inputInt(2))
                ' The process range is looked up by segment count and stored in inputValue(2) and
                ' (3). For channel 1 it is also kept in ProcessLowRange1 and ProcessHighRange1.
                ProcessHighRange1 = VALNOTRA1750_max_process_1(Globals.DATA_1.inputInt(2))

                Globals.DATA_1.inputValue(2) = ProcessLowRange1
                Globals.DATA_1.inputValue(3) = ProcessHighRange1
                Globals.DATA_1.inputInt(0) = 0
                ' outAnaValue(6) comes from ValueLoadComCH1. DefaultToEditor sets it to 100000.
                Globals.DATA_1.outAnaValue(6) = ValueLoadComCH1.Value

            ElseIf channel = 2 Then

                ' Channel 2 uses the same layout as channel 1, but with DATA_2 and the controls
                ' whose names end in 2.
                Globals.DATA_2.inputString = "VALNOTRA1750"
                Globals.DATA_2.tag_number = txtTagNumber2.Text
                'Channel two
                If RadButtIn2mA.Checked = True Then
                    Globals.DATA_2.inputInt(3) = 4
                Else
                    Globals.DATA_2.inputInt(3) = 5
                End If
                If SetInPresetCh2.Checked = False Then
                    Globals.DATA_2.outAnaInt(3) = 0
                Else
                    Globals.DATA_2.outAnaInt(3) = 1
                End If

                Globals.DATA_2.mathValue(0) = PresetInCh2.Value
                Globals.DATA_2.outAnaInt(4) = System.Convert.ToInt32(DampingRise2.Value)
                Globals.DATA_2.outAnaInt(5) = System.Convert.ToInt32(DampingFall2.Value)
                Globals.DATA_2.inputInt(1) = 0
                Globals.DATA_2.inputInt(2) = System.Convert.ToInt32(segments2.Value)
                Globals.DATA_2.unitsString = txtIn2Processunits.Text
                Globals.DATA_2.outAnaInt(1) = cboOut2Source.SelectedIndex
                If ProcessOut2Low.Value = ProcessOut2High.Value Then
                    MessageBox.Show("Channel 2 output high/low range set to the same value, full range set")


                    ProcessOut2High.Value = ProcessOut2Low.Maximum
                    ProcessOut2Low.Value = ProcessOut2Low.Minimum
                    Refresh()
                End If
                Globals.DATA_2.outAnaValue(0) = ProcessOut2Low.Value
                Globals.DATA_2.outAnaValue(1) = ProcessOut2High.Value
                Globals.DATA_2.outAnaValue(2) = Nothing
                Globals.DATA_2.outAnaValue(3) = Nothing
                If RadButtOut2mA.Checked = True Then
                    Globals.DATA_2.outAnaInt(0) = 0
                Else
                    Globals.DATA_2.outAnaInt(0) = 1
                End If
                Globals.DATA_2.outAnaValue(4) = UpDownOut2Low.Value
                Globals.DATA_2.outAnaValue(5) = UpDownOut2High.Value
                For i4 = 0 To 21
                    Globals.DATA_2.inputLin(i4) = 0
                Next
                ' Entries 0 to 47 end up zero before the grid pairs are written, so a shorter
                ' table leaves no stale pairs.
                For i5 = 0 To 47
                    Globals.DATA_2.inputLin(i5) = 0
                Next
                I = 0
                For i6 = 0 To Globals.DATA_2.inputInt(2) - 1
                    X = DataGridChannel2.Rows(i6).Cells(0).Value
                    Y = DataGridChannel2.Rows(i6).Cells(1).Value
                    Globals.DATA_2.inputLin(I) = X
                    Globals.DATA_2.inputLin(I + 1) = Y
                    I = I + 2
                Next

                'remember the change
                ProcessLowRange2 = Globals.VALNOTRA1750_min_process_2(Globals.DATA_2.inputInt(2))
                ProcessHighRange2 = VALNOTRA1750_max_process_2(Globals.DATA_2.inputInt(2))
                Globals.DATA_2.inputValue(2) = ProcessLowRange2
                Globals.DATA_2.inputValue(3) = ProcessHighRange2
                Globals.DATA_2.outAnaValue(6) = ValueLoadComCH2.Value
                Globals.DATA_2.inputInt(0) = 0
            Else

            End If
        End If
    End Sub 'EditorToConfig
    ''' <summary>
    ''' Loads factory defaults into both channel records and then shows them through ConfigToEditor.
    ''' loading stays True while the records are filled, so EditorToConfig and the grid drawing
    ''' methods do nothing in that time.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim I As Byte
        'set loading flag
        loading = True

        Globals.DATA_1.expantionInt(1) = 0
        ' The default table holds three X,Y pairs: (-55,-55), (0,0) and (55,55). This matches
        ' inputInt(2) = 3 below, which EditorToConfig later reads as the number of grid rows.
        Globals.DATA_1.inputLin(0) = -55
        Globals.DATA_1.inputLin(1) = -55
        Globals.DATA_1.inputLin(2) = 0
        Globals.DATA_1.inputLin(3) = 0
        Globals.DATA_1.inputLin(4) = 55
        Globals.DATA_1.inputLin(5) = 55
        Globals.DATA_1.inputLin(6) = 0
        Globals.DATA_1.inputLin(7) = 0
        ' Entries 44 to 47 are not touched by this loop.
        For I = 8 To 43
            Globals.DATA_1.inputLin(I) = 0
        Next
        ' The default inputString has a trailing space for channel 1 and a leading space for
        ' channel 2. EditorToConfig writes the name back without spaces.
        Globals.DATA_1.inputString = "VALNOTRA1750 "
        Globals.DATA_1.tag_number = "Channel 1"
        Globals.DATA_1.unitsString = "PV"

        ' The input span is -55 to 55 in inputValue(0) and (1), and the same values go into the
        ' process span in inputValue(2) and (3).
        Globals.DATA_1.inputValue(0) = -55
        Globals.DATA_1.inputValue(1) = 55
        Globals.DATA_1.inputValue(2) = -55
        Globals.DATA_1.inputValue(3) = 55
        ' inputInt(0) starts at 1 for channel 1 and 0 for channel 2. EditorToConfig sets both to
        ' 0.
        Globals.DATA_1.inputInt(0) = 1
        Globals.DATA_1.inputInt(1) = 1
        Globals.DATA_1.inputInt(2) = 3
        ' 4 is the code EditorToConfig writes when the mA input radio button is checked.
        Globals.DATA_1.inputInt(3) = 4
        ' Both the process output span and the signal span start at 4 to 20. outAnaInt(0) = 0 is
        ' the mA output code.
        Globals.DATA_1.outAnaValue(0) = 4
        Globals.DATA_1.outAnaValue(1) = 20
        Globals.DATA_1.outAnaValue(2) = Nothing
        Globals.DATA_1.outAnaValue(3) = Nothing
        Globals.DATA_1.outAnaValue(4) = 4
        Globals.DATA_1.outAnaValue(5) = 20
        Globals.DATA_1.outAnaValue(6) = 100000
        Globals.DATA_1.outAnaValue(7) = Nothing
        Globals.DATA_1.outAnaInt(0) = 0
        ' The output source index starts at 0 for channel 1 and 1 for channel 2.
        Globals.DATA_1.outAnaInt(1) = 0
        Globals.DATA_1.outAnaInt(2) = 1
        Globals.DATA_1.outAnaInt(3) = 0
        Globals.DATA_1.outAnaInt(4) = 0
        Globals.DATA_1.outAnaInt(5) = 0
        Globals.DATA_1.outAnaInt(6) = 0
        Globals.DATA_1.outAnaInt(7) = 0
        ' trip
        For I = 0 To 7
            ' The trip, math and expansion blocks, entries 0 to 7 each, are all cleared for
            ' channel 1.
            Globals.DATA_1.outTripValue(I) = Nothing
        Next I
        For I = 0 To 7
            Globals.DATA_1.outTripInt(I) = 0
        Next I
        ' math
        For I = 0 To 7
            Globals.DATA_1.mathValue(I) = 0
        Next I
        ' math + expan
        For I = 0 To 7
            Globals.DATA_1.expansionValue(I) = Nothing
        Next I
        ' This loop overwrites the expantionInt(1) = 0 set earlier. The lines after it leave
        ' expantionInt(1) and commsInt(7) at 1, for channel 1 only.
        For I = 0 To 7
            Globals.DATA_1.expantionInt(I) = 0
        Next I
        '5 set the speed link bit
        Globals.DATA_1.expantionInt(1) = 1
        '7 that means uSB is active, else it is not
        Globals.DATA_1.commsInt(7) = 1
        ' now channel 2
        Globals.DATA_2.inputLin(0) = -55
        ' Channel 2 gets the same defaults as channel 1, apart from inputString, inputInt(0),
        ' outAnaInt(1) and the two channel 1 expansion and comms flags.
        Globals.DATA_2.inputLin(1) = -55
        Globals.DATA_2.inputLin(2) = 0
        Globals.DATA_2.inputLin(3) = 0
        Globals.DATA_2.inputLin(4) = 55
        Globals.DATA_2.inputLin(5) = 55
        Globals.DATA_2.inputLin(6) = 0
        Globals.DATA_2.inputLin(7) = 0
        For I = 8 To 43
            Globals.DATA_2.inputLin(I) = 0
        Next
        Globals.DATA_2.inputString = " VALNOTRA1750"
        Globals.DATA_2.tag_number = "Channel 2"
        Globals.DATA_2.unitsString = "PV"
        Globals.DATA_2.inputValue(0) = -55
        Globals.DATA_2.inputValue(1) = 55
        Globals.DATA_2.inputValue(2) = -55
        Globals.DATA_2.inputValue(3) = 55
        Globals.DATA_2.inputInt(0) = 0
        Globals.DATA_2.inputInt(1) = 1
        Globals.DATA_2.inputInt(2) = 3
        Globals.DATA_2.inputInt(3) = 4
        Globals.DATA_2.outAnaValue(0) = 4
        Globals.DATA_2.outAnaValue(1) = 20
        Globals.DATA_2.outAnaValue(2) = Nothing
        Globals.DATA_2.outAnaValue(3) = Nothing
        Globals.DATA_2.outAnaValue(4) = 4
        Globals.DATA_2.outAnaValue(5) = 20
        Globals.DATA_2.outAnaValue(6) = 100000
        Globals.DATA_2.outAnaValue(7) = Nothing
        Globals.DATA_2.outAnaInt(0) = 0
        Globals.DATA_2.outAnaInt(1) = 1
        Globals.DATA_2.outAnaInt(2) = 1
        Globals.DATA_2.outAnaInt(3) = 0
        Globals.DATA_2.outAnaInt(4) = 0
        Globals.DATA_2.outAnaInt(5) = 0
        Globals.DATA_2.outAnaInt(6) = 0
        Globals.DATA_2.outAnaInt(7) = 0
        ' trip
        For I = 0 To 7
            Globals.DATA_2.outTripValue(I) = Nothing
        Next I
        For I = 0 To 7
            Globals.DATA_2.outTripInt(I) = 0
        Next I
        ' math
        For I = 0 To 7
            Globals.DATA_2.mathValue(I) = 0
        Next I
        ' math + expan
        For I = 0 To 7
            Globals.DATA_2.expansionValue(I) = Nothing
        Next I
        For I = 0 To 7
            Globals.DATA_2.expantionInt(I) = 0
        Next I
        ' loading is False again before the range lookups and ConfigToEditor run, so
        ' EditorToConfig and the Draw_X_Y_Grid methods are no longer skipped from here on.
        loading = False
        input_units1 = "mA"
        input_units2 = "mA"
        ' With the default segment count of 3, the min and max process lookups are indexed at 3
        ' for both channels.
        ProcessLowRange1 = Globals.VALNOTRA1750_min_process_1(Globals.DATA_1.inputInt(2))
        ProcessHighRange1 = Globals.VALNOTRA1750_max_process_1(Globals.DATA_1.inputInt(2))
        ProcessLowRange2 = Globals.VALNOTRA1750_min_process_2(Globals.DATA_2.inputInt(2))
        ProcessHighRange2 = Globals.VALNOTRA1750_max_process_2(Globals.DATA_2.inputInt(2))

        ConfigToEditor(1)
        ConfigToEditor(2)
    End Sub

    ''' <summary>
    ''' A new output source is written straight into DATA_2 and channel 2 is redrawn.
    ''' ToolStripWarning then stays shown until a read or a successful write hides it.
    ''' </summary>
    Private Sub cboOut2Source_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOut2Source.SelectedIndexChanged
        Globals.DATA_2.outAnaInt(1) = cboOut2Source.SelectedIndex
        ConfigToEditor(2)
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Shows the live values from PROCESS_1 and PROCESS_2 in the labels and keeps formatted copies
    ''' in Data_1X to Data_10X. DecodeReply calls it after the channel 2 process reply arrives.
    ''' </summary>
    Private Sub ProcessToEditor()
        ' When channel 1's processValue(8) is 0, only "Power Off" is shown. Every other label is
        ' left as it was, including channel 2's.
        If Globals.PROCESS_1.processValue(8) = 0 Then
            lblIn1Signal.Text = "Power Off"
        Else
            ' Entries 1, 2, 3, 9 and 5 feed the input, conditioned input, process, process output
            ' and output signal labels. Entry 4 feeds lblCh1PerOut.
            lblIn1Signal.Text = Format(Globals.PROCESS_1.processValue(1), "0.000")
            Data_1X = Format(Globals.PROCESS_1.processValue(1), "0.000")

            lblconditionedInSignal1.Text = Format(Globals.PROCESS_1.processValue(2), "0.000")
            Data_2X = Format(Globals.PROCESS_1.processValue(2), "0.000")

            lblCh1Proces.Text = Format(Globals.PROCESS_1.processValue(3), "0.00")
            Data_3X = Format(Globals.PROCESS_1.processValue(3), "0.00")
            lblCh1ProcessOut.Text = Format(Globals.PROCESS_1.processValue(9), "0.00")
            Data_4X = Format(Globals.PROCESS_1.processValue(9), "0.00")

            If Globals.DATA_1.outAnaInt(0) = 0 Then
                ' The clamp changes the stored PROCESS_1 value itself, so Data_5X sees it too. For
                ' example, 22.3 is shown as "21.500 mA" and copied as "21.5".
                If (Globals.PROCESS_1.processValue(5)) > 21.5 Then
                    Globals.PROCESS_1.processValue(5) = 21.5
                End If
                lblOut1Signal.Text = Format(Globals.PROCESS_1.processValue(5), "0.000") & " mA"
            Else
                If (Globals.PROCESS_1.processValue(5)) > 10.5 Then
                    Globals.PROCESS_1.processValue(5) = 10.5
                End If
                lblOut1Signal.Text = Format(Globals.PROCESS_1.processValue(5), "0.000") & " V"
            End If
            Data_5X = Format(Globals.PROCESS_1.processValue(5), "0.0")
            lblCh1PerOut.Text = Format(Globals.PROCESS_1.processValue(4), "0.0")

            lblIn2Signal.Text = Format(Globals.PROCESS_2.processValue(1), "0.000")
            Data_6X = Format(Globals.PROCESS_2.processValue(1), "0.000")
            lblconditionedInSignal2.Text = Format(Globals.PROCESS_2.processValue(2), "0.000")
            Data_7X = Format(Globals.PROCESS_2.processValue(2), "0.000")
            ' Channel 2's process value and process output use three decimals, while channel 1
            ' uses two. Data_10X also keeps three decimals where Data_5X keeps one.
            lblCh2Process.Text = Format(Globals.PROCESS_2.processValue(3), "0.000")
            Data_8X = Format(Globals.PROCESS_2.processValue(3), "0.000")
            lblCh2PerOut.Text = Format(Globals.PROCESS_2.processValue(4), "0.0")
            lblCh2ProcessOut.Text = Format(Globals.PROCESS_2.processValue(9), "0.000")
            Data_9X = Format(Globals.PROCESS_2.processValue(9), "0.000")
            If Globals.DATA_2.outAnaInt(0) = 0 Then
                If (Globals.PROCESS_2.processValue(5)) > 21.5 Then
                    Globals.PROCESS_2.processValue(5) = 21.5
                End If
                lblOut2Signal.Text = Format(Globals.PROCESS_2.processValue(5), "0.000") & " mA"
            Else
                If (Globals.PROCESS_2.processValue(5)) > 10.5 Then
                    Globals.PROCESS_2.processValue(5) = 10.5
                End If
                lblOut2Signal.Text = Format(Globals.PROCESS_2.processValue(5), "0.000") & " V"
            End If
            Data_10X = Format(Globals.PROCESS_2.processValue(5), "0.000")
        End If
    End Sub
#Region "usb stuff"

    ''' <summary>
    ''' Reacts to a HID device arriving. Only a device matching VendorID and ProductID shows the
    ''' toolbar buttons and panels. If no transfer is busy, it then starts a configuration read for
    ''' channel 1. Thread.Sleep holds the calling thread for 200 ms first.
    ''' </summary>
    Public Sub OnPlugged(ByVal pHandle As Integer)

        Dim Mynow As DateTime = DateTime.Now
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then
            'SELECTED DEVICE HAS RE-CONNECTED
            Thread.Sleep(200)
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Enabled = True
            ToolStripButtonScan.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel3.Visible = True
            Panel4.Visible = True
            ConnectedTodevice = True
            ' If USB_Busy was already set, nothing is read here and the flag is only cleared.
            If USB_Busy = False Then
                USB_Busy = True
                initiliseUsbTimeout()
                ' BLOCK_ADDRESS 1 makes DecodeReply treat the reply as configuration. The
                ' read_data arguments are the same ones ToolStripButtonRead_Click uses.
                Globals.BLOCK_ADDRESS = 1
                ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
            Else
                USB_Busy = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts Timer1 at 1000 ms and marks the link busy. Timer1_Tick then clears USB_Busy, so a
    ''' reply that never comes does not leave the flag set.
    ''' </summary>
    Public Sub initiliseUsbTimeout()
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub
    'USB MESSAGE HAS BEEN RECEIVED
    Public Sub OnRead(ByVal pHandle As Integer)
        ' Builds one 558-byte message from HID reports. Each report adds bytes 2 to 63 of
        ' BufferIn, which is 62 bytes, so nine reports make 558. Reports are ignored once 558
        ' bytes are held or messageToRead is True. On Error GoTo with Resume Next carries on at
        ' the statement after any failure.
        On Error GoTo err_
        Dim calcCRC As Long
        Dim rx_CRC As Long
        Dim i As Short

        'the data hasnt yet been processed 

        If Globals.dataReceived < 558 And Globals.messageToRead = False Then

            ' hidRead fills BufferIn from index 0. Bytes 0 and 1 of each report are not copied
            ' into dataInBuff.
            HIDDLLInterface.hidRead(pHandle, Globals.BufferIn(0))

            For i = 2 To 63
                Globals.dataInBuff(Globals.dataReceived) = Globals.BufferIn(i)
                Globals.dataReceived = Globals.dataReceived + 1
            Next
        Else
            Exit Sub
        End If
        ' had all the data been received 
        If Globals.dataReceived = 558 Then
            ' Three CRCs cover bytes 0 to 199, 200 to 399 and 400 to 549. They are checked against
            ' byte pairs 551-552, 553-554 and 555-556, high byte first. For example, 12h and 34h
            ' give 1234h, which is 4660. On a mismatch the method returns with dataReceived still
            ' at 558 and messageToRead False, so DecodeReply is not called.
            calcCRC = crc.Generate_CRC(Globals.dataInBuff, 0, 199)
            rx_CRC = Globals.dataInBuff(551) * 256 + Globals.dataInBuff(552)
            If calcCRC = rx_CRC Then
            Else
                Exit Sub
            End If
            calcCRC = crc.Generate_CRC(Globals.dataInBuff, 200, 399)
            rx_CRC = Globals.dataInBuff(553) * 256 + Globals.dataInBuff(554)
            If calcCRC = rx_CRC Then
            Else
                Exit Sub
            End If
            calcCRC = crc.Generate_CRC(Globals.dataInBuff, 400, 549)
            rx_CRC = Globals.dataInBuff(555) * 256 + Globals.dataInBuff(556)
            If calcCRC = rx_CRC Then
            Else
                Exit Sub
            End If
            ' messageToRead is set before decoding, so OnRead ignores further reports until that
            ' flag is cleared.
            Globals.messageToRead = True

            DecodeReply()
        End If
        Exit Sub
err_:
        Resume Next
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears USB_Busy on each tick. Timer1 stays enabled with a 1000 ms interval, so it keeps
    ''' ticking.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        USB_Busy = False
        Timer1.Enabled = True
        Timer1.Interval = 1000

        'here the flag is set false so the scan takes some time if blocks are missed waiting for a reply

    End Sub

    ''' <summary>
    ''' For the matching device, this turns off read notification, disables the read and write
    ''' buttons while leaving them visible, hides the scan and process controls and panels, and
    ''' shows ToolStripWarning.
    ''' </summary>
    Public Sub OnUnplugged(ByVal pHandle As Integer)
        Dim Mynow As DateTime = DateTime.Now
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then
            'DISABLE READ NOTIFICATION INCASE
            HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2150), False)
            '
            ConnectedTodevice = False
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            ToolStripButtonScan.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Turns read notification on for the handle that hidGetHandle returns for the same two numbers
    ''' OnUnplugged uses.
    ''' </summary>
    Public Sub OnChanged()
        Dim value As Integer = HIDDLLInterface.hidGetHandle(8263, 2150)
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2150), True)
    End Sub
    ' read the configuration
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' Clears the live labels and requests channel 1's configuration. The reply is handled by
        ' OnRead and DecodeReply, which request channel 2 in turn. ToolStripWarning is hidden as
        ' soon as the request has been made.
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        Active_operation = True
        USB_Busy = True
        initiliseUsbTimeout()
        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblCh1Proces.Text = " "
        lblCh2Process.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        lblCh1PerOut.Text = " "
        lblCh2PerOut.Text = " "
        lblconditionedInSignal1.Text = " "
        lblconditionedInSignal2.Text = " "
        ' BLOCK_ADDRESS 1 routes the replies to DecodeReply's configuration branch.
        Globals.BLOCK_ADDRESS = 1
        ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        Globals.BLOCK_ADDRESS = 1
        ' Both records are filled before write_config(1) runs. DecodeReply sends channel 2 once
        ' the device acknowledges channel 1.
        EditorToConfig(1)
        EditorToConfig(2)

        WriteComms.write_config(1, VendorID, ProductID)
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
    ''' Requests channel 1's process data with BLOCK_ADDRESS 0. DecodeReply then stores it, requests
    ''' channel 2, and finally calls ProcessToEditor.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblCh1Proces.Text = " "
        lblCh2Process.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        lblCh1PerOut.Text = " "
        lblCh2PerOut.Text = " "
        lblconditionedInSignal1.Text = " "
        lblconditionedInSignal2.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        Globals.BLOCK_ADDRESS = 0
        ReadComms.read_data(1, 0, 0, 0, 48, VendorID, ProductID)
        Me.Cursor = Cursors.Default
    End Sub


#End Region
    ''' <summary>
    ''' Binds channel 1's grid to X_Y_Table1 and sorts it by X in ascending order. EditorToConfig
    ''' therefore reads rows 0 onward in X order. Nothing happens while loading is True.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If Not loading Then
            DataGridChannel1.DataSource = X_Y_Table1()
            DataGridChannel1.Columns(0).Width = 60
            DataGridChannel1.Columns(1).Width = 140
            DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Does the same for channel 2, using X_Y_Table2 and DataGridChannel2.
    ''' </summary>
    Sub Draw_X_Y_Grid2()
        If Not loading Then
            DataGridChannel2.DataSource = X_Y_Table2()
            DataGridChannel2.Columns(0).Width = 60
            DataGridChannel2.Columns(1).Width = 140
            DataGridChannel2.Sort(DataGridChannel2.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Handles one checked reply in dataInBuff: byte 0 is the channel (0 or 1), byte 1 the reply
    ''' type (&amp;H68 data, &amp;HFA write acknowledge). BLOCK_ADDRESS 0 is process data, 1 the
    ''' configuration.
    ''' </summary>
    Sub DecodeReply()
        Dim opcode1 As Byte = Globals.dataInBuff(0)
        Dim databyte As Byte = Globals.dataInBuff(1)
        If opcode1 = 0 Then
            If databyte = &H68 Then
                ' A channel 1 data reply is stored under index 1 and immediately triggers the
                ' matching channel 2 request with the same block arguments, so one button press
                ' makes two round trips.
                If Globals.BLOCK_ADDRESS = 0 Then
                    ReadComms.DataInBuffer_To_Process_Array(1)
                    ReadComms.read_data(2, 0, 0, 0, 48, VendorID, ProductID)
                ElseIf Globals.BLOCK_ADDRESS = 1 Then
                    ReadComms.DataInBuffer_To_Data_Array(1)
                    ReadComms.read_data(2, 0, 1, 2, 0, VendorID, ProductID)
                End If
            ElseIf databyte = &HFA Then
                ' Channel 1 written: send channel 2.
                If Globals.BLOCK_ADDRESS = 1 And Globals.dataInBuff(2) = 1 Then WriteComms.write_config(2, VendorID, ProductID)
            End If
        ElseIf opcode1 = 1 Then
            If databyte = &H68 Then
                ' Channel 2's reply is the last one in a read, so the display is refreshed only at
                ' this point: process labels for block 0, both channel editors for block 1.
                If Globals.BLOCK_ADDRESS = 0 Then
                    ReadComms.DataInBuffer_To_Process_Array(2)
                    ProcessToEditor()
                ElseIf Globals.BLOCK_ADDRESS = 1 Then
                    ReadComms.DataInBuffer_To_Data_Array(2)
                    ConfigToEditor(1)
                    ConfigToEditor(2)
                End If
            End If
            ' USB_Busy and the cursor are reset only for channel 2 replies, whatever the reply
            ' type. After a channel 1 reply the flag stays set until Timer1_Tick clears it.
            USB_Busy = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
