' Packs read requests for a unit into the shared dataOutBuff and unpacks replies held in the
' shared dataInBuff into the records DATA_1 or DATA_2, PROCESS_1 or PROCESS_2, and
' DATA_VALNOTRA160. read_data zeroes the first 558 bytes of both buffers, writes the channel, the
' value 104, a start address and a byte count into bytes 0 to 5, and then calls write_data. The
' DataInBuffer_To_* routines only read whatever dataInBuff holds when they are called, so they
' must run after that exchange. Every routine traps runtime errors with On Error and reports them
' in a message box instead of raising them to the caller.
Option Explicit On

Module ReadComms

    '********************************************
    '  READ the comms module setup
    '********************************************
    Public Sub read_data(ByVal channel As Byte, ByVal Addr_Hi As Byte, ByVal Addr_lo As Byte, ByVal Bytes_hi As Byte, ByVal Bytes_lo As Byte, ByVal VID As Long, ByVal PID As Long)

        ' Any runtime error below jumps to read_data_Err, which halts recording the same way a
        ' failed write_data does.
        On Error GoTo read_data_Err
        Dim i As Integer

        ' Zeroing bytes 0 to 557 means every byte of the request not set below is 0, not a value
        ' left over from the previous request.
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next
        ' Only channels above 2 are rejected here. At that point the output buffer has already
        ' been zeroed, and nothing has been sent.
        If channel > 2 Then MessageBox.Show("Incorrect channel") : Exit Sub
        ' The channel goes out zero-based: channel 1 is sent as 0 and channel 2 as 1.
        dataOutBuff(0) = channel - 1
        dataOutBuff(1) = 104
        dataOutBuff(2) = Addr_Hi
        ' Lower byte of start address
        dataOutBuff(3) = Addr_lo
        ' The byte count follows the address in the same high-then-low order, in bytes 4 and 5.
        dataOutBuff(4) = Bytes_hi
        dataOutBuff(5) = Bytes_lo

        'Clear IN buffer
        For i = 0 To 557
            dataInBuff(i) = 0
        Next

        ' CBool turns a zero result from write_data into False. That sets RECORD_HALT to 1 and
        ' shows the failure message. VID and PID are passed through unchanged.
        If Not CBool(write_data(VID, PID)) Then RECORD_HALT = 1 : MessageBox.Show("Communication failed, please try again") : Exit Sub
        Exit Sub


read_data_Err:  ' Oops bomb out
        RECORD_HALT = 1 : MessageBox.Show("Communication failed, please try again") : Exit Sub

    End Sub

    '********************************************
    '  TRANSLATE incoming array into data array 1
    '********************************************
    Public Sub DataInBuffer_To_Data_Array(ByVal channel As Byte)

        On Error GoTo read_data_Err

        Dim i As Integer

        ' Channel 1 fills DATA_1 and channel 2 fills DATA_2, using identical offsets. Any other
        ' channel value leaves both records untouched, with no message.
        If channel = 1 Then

            'load floats inputLin()
            For i = 0 To 47
                DATA_1.inputLin(i) = TransferByteArray2Float(i * 4 + 4, dataInBuff)
            Next
            For i = 0 To 3
                DATA_1.inputValue((i)) = TransferByteArray2Float(i * 4 + 196, dataInBuff)
            Next
            For i = 0 To 3
                ' Two-byte integers are read at 212 + 2i, so i = 3 reads bytes 218 and 219, just
                ' before the string at 220.
                DATA_1.inputInt(i) = TransferByteArray2twoByteInterger(i * 2 + 212, dataInBuff)
            Next
            ' The next field starts at 236, so inputString takes bytes 220 to 235 (16 bytes) and
            ' unitsString takes bytes 236 to 243 (8 bytes).
            DATA_1.inputString = TransferByteArray2String(220, 235, dataInBuff, False, False)
            DATA_1.unitsString = TransferByteArray2String(236, 243, dataInBuff, False, False)
            For i = 0 To 7
                ' Each group of eight floats takes 32 bytes and each group of eight integers takes
                ' 16 bytes. The groups alternate: floats at 244, integers at 276, floats at 292,
                ' integers at 324, and so on to 420.
                DATA_1.outAnaValue(i) = TransferByteArray2Float(i * 4 + 244, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.outAnaInt(i) = TransferByteArray2twoByteInterger(i * 2 + 276, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.outTripValue(i) = TransferByteArray2Float(i * 4 + 292, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.outTripInt(i) = TransferByteArray2twoByteInterger(i * 2 + 324, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.mathValue(i) = TransferByteArray2Float(i * 4 + 340, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.commsInt(i) = TransferByteArray2twoByteInterger(i * 2 + 372, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.expansionValue(i) = TransferByteArray2Float(i * 4 + 388, dataInBuff)
            Next
            For i = 0 To 7
                DATA_1.expantionInt(i) = TransferByteArray2twoByteInterger(i * 2 + 420, dataInBuff)
            Next
            ' The tag takes bytes 436 to 455, directly after expantionInt ends at 435. It is the
            ' last field unpacked.
            DATA_1.tag_number = TransferByteArray2String(436, 455, dataInBuff, False, False)


        ElseIf channel = 2 Then

            'load floats inputLin()
            For i = 0 To 47
                DATA_2.inputLin(i) = TransferByteArray2Float(i * 4 + 4, dataInBuff)
            Next
            For i = 0 To 3
                DATA_2.inputValue(i) = TransferByteArray2Float(i * 4 + 196, dataInBuff)
            Next
            For i = 0 To 3
                DATA_2.inputInt(i) = TransferByteArray2twoByteInterger(i * 2 + 212, dataInBuff)
            Next
            DATA_2.inputString = TransferByteArray2String(220, 235, dataInBuff, False, False)
            DATA_2.unitsString = TransferByteArray2String(236, 243, dataInBuff, False, False)
            For i = 0 To 7
                DATA_2.outAnaValue(i) = TransferByteArray2Float(i * 4 + 244, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.outAnaInt(i) = TransferByteArray2twoByteInterger(i * 2 + 276, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.outTripValue(i) = TransferByteArray2Float(i * 4 + 292, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.outTripInt(i) = TransferByteArray2twoByteInterger(i * 2 + 324, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.mathValue(i) = TransferByteArray2Float(i * 4 + 340, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.commsInt(i) = TransferByteArray2twoByteInterger(i * 2 + 372, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.expansionValue(i) = TransferByteArray2Float(i * 4 + 388, dataInBuff)
            Next
            For i = 0 To 7
                DATA_2.expantionInt(i) = TransferByteArray2twoByteInterger(i * 2 + 420, dataInBuff)
            Next
            DATA_2.tag_number = TransferByteArray2String(436, 455, dataInBuff, False, False)

        End If

        Exit Sub

read_data_Err:  ' Oops bomb out
        MessageBox.Show("error reading config")
        Exit Sub

    End Sub

    '********************************************
    '  TRANSLATE incoming array into process array 1
    '********************************************
    Public Sub DataInBuffer_To_Process_Array(ByVal channel As Byte)

        On Error GoTo read_data_Err

        Dim i As Integer

        If channel = 1 Then

            ' ReDim without Preserve replaces any earlier array with a new 16-element array
            ' (indices 0 to 15), so no values from a previous read survive.
            ReDim PROCESS_1.processValue(15)
            For i = 0 To 15
                PROCESS_1.processValue(i) = 0
            Next

            For i = 0 To 15
                ' The sixteen floats come from bytes 4 to 67. For example, i = 8 reads bytes 36 to
                ' 39.
                PROCESS_1.processValue(i) = TransferByteArray2Float(i * 4 + 4, dataInBuff)
            Next

            'if a read of command 3 returns all zeros set the data to zero
            If PROCESS_1.processValue(8) = 0 Then 'select the outvalue(8)HART engineering value as its a float
                For i = 0 To 15
                    PROCESS_1.processValue(i) = 0
                Next
            End If

        ElseIf channel = 2 Then
            ' Channel 2 repeats the same steps into PROCESS_2. Any channel other than 1 or 2
            ' changes neither record.
            ReDim PROCESS_2.processValue(15)
            For i = 0 To 15
                PROCESS_2.processValue(i) = 0
            Next

            For i = 0 To 15
                PROCESS_2.processValue(i) = TransferByteArray2Float(i * 4 + 4, dataInBuff)
            Next

            'if a read of command 3 returns all zeroes set the data to zero
            If PROCESS_2.processValue(8) = 0 Then ' select the outvalue(8) HART engineering value as its a float
                For i = 0 To 15
                    PROCESS_2.processValue(i) = 0
                Next
            End If

        End If

        Exit Sub

read_data_Err:  ' Oops bomb out
        MessageBox.Show("error reading process")
        Exit Sub

    End Sub

    '********************************************
    '  TRANSLATE incoming array into dataVALNOTRA160 array
    '********************************************
    Public Sub DataInBuffer_To_VALNOTRA160_Data_Array()

        On Error GoTo valnotra160_data_Err

        Dim i As Integer

        'load input_config_floats() 'entry values
        For i = 0 To 15
            DATA_VALNOTRA160.input_config_floats(i) = TransferByteArray2Float(i * 4 + 4, dataInBuff)
        Next
        For i = 0 To 7
            DATA_VALNOTRA160.config_ints(i) = TransferByteArray2twoByteInterger(i * 2 + 68, dataInBuff)
        Next
        For i = 0 To 7
            DATA_VALNOTRA160.modbus_ints(i) = TransferByteArray2twoByteInterger(i * 2 + 84, dataInBuff)
        Next

        ' Each range or signal array holds four floats, which is 16 bytes. The five CH1 arrays
        ' span bytes 100 to 179 and the five CH2 arrays span 180 to 259. For example,
        ' CH2_High_Range(3) reads bytes 208 to 211.
        For i = 0 To 3 'ch1_low_Range
            DATA_VALNOTRA160.CH1_low_Range(i) = TransferByteArray2Float(i * 4 + 100, dataInBuff)
        Next
        For i = 0 To 3 'ch1_high_Range
            DATA_VALNOTRA160.CH1_High_Range(i) = TransferByteArray2Float(i * 4 + 116, dataInBuff)
        Next
        For i = 0 To 3 'ch1_low_Signal
            DATA_VALNOTRA160.CH1_low_Signal(i) = TransferByteArray2Float(i * 4 + 132, dataInBuff)
        Next
        For i = 0 To 3 'ch1_high_signal
            DATA_VALNOTRA160.CH1_High_Signal(i) = TransferByteArray2Float(i * 4 + 148, dataInBuff)
        Next
        For i = 0 To 3 'ch1_error_signal
            DATA_VALNOTRA160.CH1_Error_Signal(i) = TransferByteArray2Float(i * 4 + 164, dataInBuff)
        Next
        For i = 0 To 3 'valnotra160_ch2_low_Range
            DATA_VALNOTRA160.CH2_low_Range(i) = TransferByteArray2Float(i * 4 + 180, dataInBuff)
        Next
        For i = 0 To 3 'ch2_high_Range
            DATA_VALNOTRA160.CH2_High_Range(i) = TransferByteArray2Float(i * 4 + 196, dataInBuff)
        Next
        For i = 0 To 3 'valnotra160_ch2_low_Signal
            DATA_VALNOTRA160.CH2_low_Signal(i) = TransferByteArray2Float(i * 4 + 212, dataInBuff)
        Next
        For i = 0 To 3 'ch2_high_signal
            DATA_VALNOTRA160.CH2_High_Signal(i) = TransferByteArray2Float(i * 4 + 228, dataInBuff)
        Next
        For i = 0 To 3 'ch2_error_signal
            DATA_VALNOTRA160.CH2_Error_Signal(i) = TransferByteArray2Float(i * 4 + 244, dataInBuff)
        Next

        ' Each source or signal array holds four two-byte integers, which is 8 bytes, so the four
        ' arrays fill bytes 260 to 291.
        For i = 0 To 3  'ch1_Source
            DATA_VALNOTRA160.CH1_Source(i) = TransferByteArray2twoByteInterger(i * 2 + 260, dataInBuff)
        Next
        For i = 0 To 3  'ch1_signal
            DATA_VALNOTRA160.CH1_signal(i) = TransferByteArray2twoByteInterger(i * 2 + 268, dataInBuff)
        Next
        For i = 0 To 3  'ch2_Source
            DATA_VALNOTRA160.CH2_Source(i) = TransferByteArray2twoByteInterger(i * 2 + 276, dataInBuff)
        Next
        For i = 0 To 3  'ch2_signal
            DATA_VALNOTRA160.CH2_signal(i) = TransferByteArray2twoByteInterger(i * 2 + 284, dataInBuff)
        Next

        ' Tag takes 20 bytes (292 to 311) and Cal_Date takes 10 bytes (312 to 321).
        DATA_VALNOTRA160.Tag = TransferByteArray2String(292, 311, dataInBuff, False, False)
        DATA_VALNOTRA160.Cal_Date = TransferByteArray2String(312, 321, dataInBuff, False, False)

        ' The ten serial number bytes, 322 to 331, are copied as raw bytes with no conversion.
        DATA_VALNOTRA160.serial_number(0) = dataInBuff(322)
        DATA_VALNOTRA160.serial_number(1) = dataInBuff(323)
        DATA_VALNOTRA160.serial_number(2) = dataInBuff(324)
        DATA_VALNOTRA160.serial_number(3) = dataInBuff(325)
        DATA_VALNOTRA160.serial_number(4) = dataInBuff(326)
        DATA_VALNOTRA160.serial_number(5) = dataInBuff(327)
        DATA_VALNOTRA160.serial_number(6) = dataInBuff(328)
        DATA_VALNOTRA160.serial_number(7) = dataInBuff(329)
        DATA_VALNOTRA160.serial_number(8) = dataInBuff(330)
        DATA_VALNOTRA160.serial_number(9) = dataInBuff(331)

        Exit Sub

' Same message text as the handler in DataInBuffer_To_Data_Array. Fields unpacked before the error
' keep their new values.
valnotra160_data_Err:  ' Oops bomb out
        MessageBox.Show("error reading config")
        Exit Sub

    End Sub

End Module
