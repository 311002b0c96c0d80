Module Network_Layer
    '**************************************************************************************************************************************************************
    '  HART NETWORK LAYER
    '  ===================
    '  DEAL WITH A CONNECTION TO A UNIT AND SETS AND PRE-AMBLES AND ANY OTHER LOW LEVEL NETWORK STUFF NEEDED
    '**************************************************************************************************************************************************************

    Public ftStatus As FT_ERRORS
    Public dHandle As Long
    Public PortFlowControl As USB_LOOP.FT_Flow_Control
    Public PortReadTimeOUT, PortWriteTimeOUT As Integer
    ''' <summary>
    ''' It is a Byte, so the retry count is limited to 0 to 255.
    ''' </summary>
    Public PortMessageRetries As Byte


    '**************************************************************************************************************************************************************
    '  DEFINE FT STATUS
    '**************************************************************************************************************************************************************
    '===============================================================================
    'Name : Get_ftStatus_Error
    'Description : Return a descriptive string corresponding to the given
    '              integer ftStatus error number.
    'Pre-requisites : None
    'Parameters
    '         IN    stat    Status number returned from an FTDI chip function
    'Return : a string with a status description.
    '         OUT   ftStatus  Status string describing stat
    '===============================================================================

    '**************************************************************************************************************************************************************
    '  DEFINE FT STATUS LOOKUP
    '**************************************************************************************************************************************************************
    Function Get_ftStatus_Error(ByVal stat As FT_ERRORS) As String
        ' This local String shadows the module-level ftStatus, so building the text never changes
        ' the shared status.
        Dim ftStatus As String
        ' Any code without a Case below comes back as "Error".
        ftStatus = "Error"

        '***************************************************************************
        ' Convert ftStatus to a string
        Select Case stat
            Case FT_ERRORS.FT_OK
                ' FT_OK gives an empty string, so a caller can show the result directly and
                ' display nothing on success.
                ftStatus = ""
            Case FT_ERRORS.FT_INVALID_HANDLE
                ftStatus = "FT invalid handle"
            Case FT_ERRORS.FT_DEVICE_NOT_FOUND
                ftStatus = "FT device not found"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED
                ftStatus = "FT device not opened"
            Case FT_ERRORS.FT_IO_ERROR
                ftStatus = "FT io error"
            Case FT_ERRORS.FT_INSUFFICIENT_RESOURCES
                ftStatus = "FT insufficient resources"
            Case FT_ERRORS.FT_INVALID_PARAMETER
                ftStatus = "FT invalid parameter"
            Case FT_ERRORS.FT_INVALID_BAUD_RATE
                ftStatus = "FT invalid baud rate"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED_FOR_ERASE
                ftStatus = "FT device not opened for erase"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED_FOR_WRITE
                ftStatus = "FT device not opened for write"
            Case FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                ftStatus = "FT failed to write device"
            Case FT_ERRORS.FT_EEPROM_READ_FAILED
                ftStatus = "FT eeprom read failed"
            Case FT_ERRORS.FT_EEPROM_WRITE_FAILED
                ftStatus = "FT eeprom write failed"
            Case FT_ERRORS.FT_EEPROM_ERASE_FAILED
                ftStatus = "FT eeprom erase failed"
            Case FT_ERRORS.FT_EEPROM_NOT_PRESENT
                ftStatus = "FT eeprom not present"
            Case FT_ERRORS.FT_EEPROM_NOT_PROGRAMMED
                ftStatus = "FT eeprom not programmed"
            Case FT_ERRORS.FT_INVALID_ARGS
                ftStatus = "FT invalid args"
            Case FT_ERRORS.FT_OTHER_ERROR
                ftStatus = "FT Other Error"
        End Select

        Get_ftStatus_Error = ftStatus

    End Function

End Module
