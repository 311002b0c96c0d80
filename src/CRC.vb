''' <summary>
''' Computes the reflected CRC-16 with polynomial A001 and start value FFFF (the Modbus CRC) over
''' ranges of a Byte array, and writes or checks it as two trailing bytes, low byte first. The block
''' routines skip index 0, or indexes 0 to 4 when sending. They can append the CRC and advance the
''' caller's end index past it. Error paths return 0 or False, and some report through
''' USB_LOOP.RaiseError.
''' </summary>
Module crc
#Region "CRC"
    Function Generate_CRC(ByRef ByteArray() As Byte, ByRef startPosition As Integer, ByRef EndPosition As Integer) As Long
        Dim Data As Byte
        Dim CRC As Object
        Dim lsbit As Integer
        Dim j As Integer
        Dim i As Integer

        On Error GoTo ErrL

        CRC = &HFFFF
        For i = startPosition To EndPosition
            Data = ByteArray(i)
            ' Each byte is folded into the low bits of the CRC, then eight right shifts each XOR
            ' in A001 whenever a 1 is shifted out.
            CRC = CRC Xor Data
            For j = 1 To 8
                lsbit = CRC And 1
                CRC = Fix(CRC / 2)
                If lsbit = 1 Then CRC = CRC Xor &HA001
            Next
        Next
        Generate_CRC = CRC
        Exit Function
ErrL:

        Return Nothing

    End Function
    ''' <summary>
    ''' Calls to Right in this module use this version, which throws when Length exceeds the string
    ''' length.
    ''' </summary>
    Function Right(ByVal str As String, ByVal Length As Integer) As String
        Return str.Substring(str.Length - Length)
    End Function
    ''' <summary>
    ''' Same as TransfertwoByteInterger2ByteArray, but writes the high byte first and leaves the
    ''' caller's value unchanged. Example: -2 is written FF FE.
    ''' </summary>
    Sub TransfertwoByteInterger2ByteArray_2(ByVal value As Integer, ByVal i As Integer, ByRef bArray() As Byte)
        Dim tmp As Integer
        On Error GoTo ErrC
        If value <= -1 Then
            value = value + &H10000
        End If
        tmp = value And &HFFFFFF00
        bArray(i + 1) = value - tmp
        bArray(i) = tmp / &H100
        Exit Sub
ErrC:
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Transfer two byte integer", "")
    End Sub

    Function Generate_BLOCK_CRC(ByRef ByteArray() As Byte, ByRef EndPosition As Integer, ByVal Insert_into_Array As Boolean) As Long
        Dim Data As Byte
        Dim CRC As Object
        Dim lsbit As Integer
        Dim j As Integer
        Dim i As Integer

        On Error GoTo ErrL

        CRC = &HFFFF
        For i = 1 To EndPosition
            Data = ByteArray(i)
            CRC = CRC Xor Data
            For j = 1 To 8
                lsbit = CRC And 1
                CRC = Fix(CRC / 2)
                If lsbit = 1 Then CRC = CRC Xor &HA001
            Next
        Next
        ' Example: with EndPosition 10, the CRC goes to 11 (low byte) and 12 (high byte), and
        ' EndPosition ends at 13.
        If Insert_into_Array Then
            EndPosition += 1
            ByteArray(EndPosition) = Val("&H" & Right(Right("0000" & Hex(CRC), 4), 2))
            EndPosition += 1
            ByteArray(EndPosition) = Val("&H" & Left(Right("0000" & Hex(CRC), 4), 2))
            EndPosition += 1
        End If
        Generate_BLOCK_CRC = CRC
        Exit Function
ErrL:
        Generate_BLOCK_CRC = 0
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Generate CRC", "")
    End Function
    Function CRC_BLOCK_OK(ByRef RX_Data() As Byte, ByVal RX_Pointer As Integer) As Boolean
        Dim RX_CRC As Long
        Dim CRC_Val As Long
        On Error GoTo Err_Label

        ' RX_Pointer indexes the high byte of the received CRC. The CRC is recomputed over indexes
        ' 1 to RX_Pointer - 2 and compared with the low byte at RX_Pointer - 1 and the high byte
        ' at RX_Pointer.
        RX_CRC = Generate_BLOCK_CRC(RX_Data, RX_Pointer - 2, False)
        CRC_Val = CLng("&H" & Right("0" & Hex(RX_Data(RX_Pointer)), 2) & Right("0" & Hex(RX_Data(RX_Pointer - 1)), 2))
        ' A mismatch falls through to the label below, so errors and mismatches both return False.
        If RX_CRC = CRC_Val Then Return True
Err_Label:
        Return False
    End Function
    Function Generate_Send_BLOCK_CRC(ByRef ByteArray() As Byte, ByRef EndPosition As Integer, ByVal Insert_into_Array As Boolean) As Long
        Dim Data As Byte
        Dim CRC As Object
        Dim lsbit As Integer
        Dim j As Integer
        Dim i As Integer

        On Error GoTo ErrL

        CRC = &HFFFF
        ' Starting at index 5 leaves the first five bytes out of the CRC.
        For i = 5 To EndPosition
            Data = ByteArray(i)
            CRC = CRC Xor Data
            For j = 1 To 8
                lsbit = CRC And 1
                CRC = Fix(CRC / 2)
                If lsbit = 1 Then CRC = CRC Xor &HA001
            Next
        Next
        If Insert_into_Array Then
            EndPosition += 1
            ByteArray(EndPosition) = Val("&H" & Right(Right("0000" & Hex(CRC), 4), 2))
            EndPosition += 1
            ByteArray(EndPosition) = Val("&H" & Left(Right("0000" & Hex(CRC), 4), 2))
            EndPosition += 1
        End If
        Generate_Send_BLOCK_CRC = CRC
        Exit Function
ErrL:
        Generate_Send_BLOCK_CRC = 0
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Generate CRC", "")
    End Function
#End Region
End Module
