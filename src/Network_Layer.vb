''' <summary>
''' Holds the program-wide state for the FTDI USB link to a unit and turns FTDI status codes into
''' text. The public fields hold the last status, a device handle, the flow-control setting, the
''' read and write timeouts and a retry count, and any module can read or set them;
''' hart_display_comms, for one, stores the result of each step of an exchange in ftStatus.
''' Get_ftStatus_Error maps an FT_ERRORS value to a message through one Select Case, giving an empty
''' string for FT_OK and "Error" for any value it does not list.
''' </summary>
Module Network_Layer
    '**************************************************************************************************************************************************************
    '  HART NETWORK LAYER
    '  ===================
    '  DEAL WITH A CONNECTION TO A UNIT AND SETS AND PRE-AMBLES AND ANY OTHER LOW LEVEL NETWORK STUFF NEEDED
    '**************************************************************************************************************************************************************

    Public ftStatus As FT_ERRORS
    ''' <summary>
    ''' Declared Long, which is a 64-bit integer in VB.NET.
    ''' </summary>
    Public dHandle As Long
    Public PortFlowControl As USB_LOOP.FT_Flow_Control
    ''' <summary>
    ''' In VB.NET the trailing As Integer applies to both names, so PortReadTimeOUT and
    ''' PortWriteTimeOUT are both Integer.
    ''' </summary>
    Public PortReadTimeOUT, PortWriteTimeOUT As Integer
    ''' <summary>
    ''' A Byte, so the retry count can only range from 0 to 255.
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
    '         OUT   status_text  Status string describing stat
    '===============================================================================

    '**************************************************************************************************************************************************************
    '  DEFINE FT STATUS LOOKUP
    '**************************************************************************************************************************************************************
    Function Get_ftStatus_Error(ByVal stat As FT_ERRORS) As String
        Dim status_text As String
        ' Fallback text: any stat that matches no Case below, including a number outside the named
        ' members of FT_ERRORS, is returned as "Error".
        status_text = "Error"

        '***************************************************************************
        ' Convert ftStatus to a string
        Select Case stat
            Case FT_ERRORS.FT_OK
                ' Success maps to an empty string rather than a message, so a caller can treat an
                ' empty result as no error.
                status_text = ""
            Case FT_ERRORS.FT_INVALID_HANDLE
                status_text = "FT invalid handle"
            Case FT_ERRORS.FT_DEVICE_NOT_FOUND
                status_text = "FT device not found"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED
                status_text = "FT device not opened"
            Case FT_ERRORS.FT_IO_ERROR
                status_text = "FT io error"
            Case FT_ERRORS.FT_INSUFFICIENT_RESOURCES
                status_text = "FT insufficient resources"
            Case FT_ERRORS.FT_INVALID_PARAMETER
                status_text = "FT invalid parameter"
            Case FT_ERRORS.FT_INVALID_BAUD_RATE
                status_text = "FT invalid baud rate"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED_FOR_ERASE
                status_text = "FT device not opened for erase"
            Case FT_ERRORS.FT_DEVICE_NOT_OPENED_FOR_WRITE
                status_text = "FT device not opened for write"
            Case FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                status_text = "FT failed to write device"
            Case FT_ERRORS.FT_EEPROM_READ_FAILED
                status_text = "FT eeprom read failed"
            Case FT_ERRORS.FT_EEPROM_WRITE_FAILED
                status_text = "FT eeprom write failed"
            Case FT_ERRORS.FT_EEPROM_ERASE_FAILED
                status_text = "FT eeprom erase failed"
            Case FT_ERRORS.FT_EEPROM_NOT_PRESENT
                status_text = "FT eeprom not present"
            Case FT_ERRORS.FT_EEPROM_NOT_PROGRAMMED
                status_text = "FT eeprom not programmed"
            Case FT_ERRORS.FT_INVALID_ARGS
                status_text = "FT invalid args"
            Case FT_ERRORS.FT_OTHER_ERROR
                status_text = "FT Other Error"
        End Select

        ' Assigning to the function name sets the return value. There is no earlier exit, so every
        ' input reaches this line.
        Get_ftStatus_Error = status_text

    End Function

End Module
