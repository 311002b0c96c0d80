''' <summary>
''' Comms layer of the USB loop cable (loop-powered probes and transmitters): builds each command
''' frame, sends it through the FTDI driver and decodes the reply.
''' </summary>
Public Module USB_LOOP

    Public Enum FT_Flow_Control
        FT_FLOW_NONE = &H0
        FT_FLOW_RTS_CTS = &H100
        FT_FLOW_DTR_DSR = &H200
        FT_FLOW_XON_XOFF = &H400
    End Enum

End Module
