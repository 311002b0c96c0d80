''' <summary>
''' Moves the configuration of a HART display between the device and the shared VALNOTRA320_display
''' record, in both directions. The read function opens the port, builds a READ_DATA block request,
''' sends it, checks the completion code in the reply, and unpacks seven floats, two sets of eight
''' on/off bytes and six 32-byte strings into the record. The write function packs the same record
''' into a buffer, opens the port, sends a WRITE_DATA block for the same region and checks the
''' acknowledgement. Both keep each step's result in the shared ftStatus and jump to a single error
''' label on any failure. Every path closes the port before the status is returned.
''' </summary>
Module hart_display_comms

    '**************************************************************************************************************************************************************
    '  LOADING edit box on screen
    '**************************************************************************************************************************************************************

    Public Structure HART_DISPLAY_CONFIG
        ''' <summary>
        ''' The arrays are declared without bounds, so they stay Nothing until they are sized. Both
        ''' functions index them as 7 decimals, 8 and 8 bytes, and 6 strings, and a runtime error
        ''' from an unsized array is caught by the functions' On Error handler.
        ''' </summary>
        Dim display_message_float() As Decimal
        Dim display_message() As String
        Dim display_messageA_on() As Byte
        Dim display_messageB_on() As Byte
    End Structure

    Public VALNOTRA320_display As HART_DISPLAY_CONFIG


    '**************************************************************************************************************************************************************
    '  Command to READ configuration from HART DISPLAY to PC
    '**************************************************************************************************************************************************************
    Public Function Command_READ_HART_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo comms_error

        ' Starts with one element. It is handed to the message builder and sender, and the reply
        ' is then unpacked from this same array.
        Dim mcBuff(0) As Byte
        Dim x As Long


        ftStatus = Open_Port_For_hart_Communications(dSerial)
        ' If the port fails to open, control goes to comms_error, which still calls
        ' Close_Port_smart_display.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Build a MSG to request HART DISPLAY config
        '**************************************************************************************************************************************************************

        ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, 24576, mcBuff, True)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Send the MSG, wait for response
        '**************************************************************************************************************************************************************

        ftStatus = Send_hart_block_Message(mcBuff, False, device_address)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        ' A reply whose byte 1 is not 4 is rejected as an IO error before any field of
        ' VALNOTRA320_display is changed.
        If mcBuff(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_ERRORS.FT_IO_ERROR
            GoTo comms_error
        End If

        '**************************************************************************************************************************************************************
        '  Unpack the display config from the reply
        '**************************************************************************************************************************************************************
        For x = 0 To 6
            ' Reply fields sit 3 bytes further on than the write layout. Float x is read from byte
            ' 3 + 4x, so x = 2 is read from byte 11, while the write function stores it at byte 8.
            ' The seven floats span bytes 3 to 30.
            VALNOTRA320_display.display_message_float(x) = TransferByteArray2Float(((x * 4) + 3), mcBuff)
        Next

        For x = 0 To 7
            ' The two sets of on/off bytes are read from 31 to 38 and 39 to 46.
            VALNOTRA320_display.display_messageA_on(x) = mcBuff((31 + x))
        Next

        For x = 0 To 7
            VALNOTRA320_display.display_messageB_on(x) = mcBuff((39 + x))
        Next

        For x = 0 To 5
            ' Each string takes 32 bytes with an inclusive end index: x = 0 reads bytes 47 to 78,
            ' and x = 5 reads bytes 207 to 238.
            VALNOTRA320_display.display_message(x) = TransferByteArray2String(47 + (x * 32), 78 + (x * 32), mcBuff, False, False)
        Next

        Call Close_Port_smart_display()
        Return ftStatus

comms_error:
        ' Err.Number is nonzero only when a runtime error brought control here. A GoTo from a
        ' failed step keeps that step's own status. A runtime error partway through unpacking
        ' leaves the fields already filled changed.
        If Err.Number <> 0 Then ftStatus = FT_ERRORS.FT_IO_ERROR
        Call Close_Port_smart_display()
        Return ftStatus

    End Function

    '**************************************************************************************************************************************************************
    '  Command to WRITE configuration from PC to HART DISPLAY
    '**************************************************************************************************************************************************************
    Public Function Command_WRITE_HART_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim mcBuff() As Byte

        On Error GoTo comms_error

        Dim x As Long

        ' Gives 251 bytes (indices 0 to 250). The packing below uses bytes 0 to 235.
        ReDim mcBuff(250)

        '**************************************************************************************************************************************************************
        '  Build array to send to HART DISPLAY config from VALNOTRA320_display config record  into mcBuff
        '**************************************************************************************************************************************************************
        For x = 0 To 6
            ' Float x is stored at byte 4x, so x = 6 occupies bytes 24 to 27. The on/off bytes
            ' follow at 28 and 36.
            LoadFloat2ByteArray(VALNOTRA320_display.display_message_float(x), x * 4, mcBuff)
        Next

        For x = 0 To 7
            mcBuff(x + 28) = VALNOTRA320_display.display_messageA_on(x)
        Next

        For x = 0 To 7
            mcBuff(x + 36) = VALNOTRA320_display.display_messageB_on(x)
        Next

        For x = 0 To 5
            ' Each message is written into a 32-byte slot starting at 44 + 32x. The last one, x =
            ' 5, fills bytes 204 to 235.
            LoadString2ByteArray(VALNOTRA320_display.display_message(x), 32, 44 + (x * 32), mcBuff)
        Next

        ' The record is packed before the port is opened, so a runtime error during packing
        ' reaches comms_error without opening it.
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Build a MSG to send HART DISPLAY config
        '**************************************************************************************************************************************************************
        ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 240, 24576, mcBuff, False)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Send the MSG, wait for response
        '**************************************************************************************************************************************************************
        ftStatus = Send_hart_block_Message(mcBuff, False, device_address)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Check we got something back
        '**************************************************************************************************************************************************************
        ftStatus = Is_Error(mcBuff)
        If (ftStatus <> FT_ERRORS.FT_OK) Then GoTo comms_error

        '**************************************************************************************************************************************************************
        '  Check the write was acknowledged
        '**************************************************************************************************************************************************************
        If mcBuff(2) <> 1 Then
            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
            GoTo comms_error
        End If

        Call Close_Port_smart_display()
        Return ftStatus

comms_error:
        ' A runtime error here is reported as FT_FAILED_TO_WRITE_DEVICE, whereas the read function
        ' reports it as FT_IO_ERROR.
        If Err.Number <> 0 Then ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
        Call Close_Port_smart_display()
        Return ftStatus
    End Function


End Module
