''' <summary>
''' Declares five structures: one holds VELNOTRO process values and four hold configuration blocks
''' for universal inputs, analogue outputs, trips and other settings. A Dim field inside a Structure
''' is Public. An array field stays Nothing until it is sized, so it must be allocated before any
''' element is set. Copying one of these structures copies its array references and not the arrays,
''' so both copies then share the same elements.
''' </summary>
Module Modbus_Structures

    ''' <summary>
    ''' PV and OUTPUT_SIGNAL are arrays that must be sized before use, while CJ and the CH1 peak and
    ''' valley are single Decimal values.
    ''' </summary>
    Public Structure VELNOTRO_PROCESS_DATA
        Dim PV As Decimal()
        Dim CJ As Decimal
        Dim OUTPUT_SIGNAL As Decimal()
        Dim CH1Peak As Decimal
        Dim CH1valley As Decimal
    End Structure

    ''' <summary>
    ''' All fifteen fields are arrays, and each is Nothing until sized. Nothing here ties their
    ''' lengths together, so code that reads one array with another array's index must size them
    ''' alike.
    ''' </summary>
    Public Structure VELNOTRO_CONFIG_UNIVERSAL_INPUT
        Dim InputType As Integer()
        Dim LinIndexRTD As Integer()
        Dim LinIndexTC As Integer()
        Dim LinIndexVI As Integer()
        Dim filterFactor As Decimal()
        Dim userOffset As Decimal()
        Dim tempUnits As Integer()
        Dim inputRangeI As Integer()
        Dim inputRangeV As Integer()
        Dim engLow As Decimal()
        Dim engHigh As Decimal()
        Dim units As String()
        Dim tag As String()
        Dim inputStatus As Integer()
        Dim burnout As Integer()
    End Structure

    Public Structure VELNOTRO_CONFIG_ANALOGUE_OUT
        Dim RXstatus As Integer()
        Dim rxLow As Decimal()
        Dim rxHigh As Decimal()
        Dim rxPreset As Integer()
        Dim rxType As Integer()
    End Structure

    ''' <summary>
    ''' The A and B sets mirror each other with six fields apiece: setpoint, hysteresis and
    ''' deviation are Decimal arrays, and delay, action and config are Integer arrays.
    ''' </summary>
    Public Structure VELNOTRO_CONFIG_TRIPS
        Dim setpointA As Decimal()
        Dim hystA As Decimal()
        Dim deviationA As Decimal()
        Dim delayA As Integer()
        Dim alarmActionA As Integer()
        Dim alarmconfigA As Integer()

        Dim setpointB As Decimal()
        Dim hystB As Decimal()
        Dim deviationB As Decimal()
        Dim delayB As Integer()
        Dim alarmActionB As Integer()
        Dim alarmconfigB As Integer()

    End Structure

    ''' <summary>
    ''' Unlike the structures above, this one holds only single numbers and strings and no arrays,
    ''' so a copy of it shares nothing with the original.
    ''' </summary>
    Public Structure VELNOTRO_CONFIG_OTHER_DATA
        Dim OutConfig1 As Integer
        Dim OutConfig2 As Integer
        Dim displayRes As Integer
        Dim menupasscode As Integer
        Dim deviceNumber As Integer
        Dim BaudRate As Integer
        Dim NoWires As Integer
        Dim GeneralStatus As Integer
        Dim outputDelay As Decimal
        Dim message As String
        Dim deviceTag As String
        Dim descriptor As String
        Dim networkPass As Integer
        Dim SWrevision As String
        Dim disreteMap As Integer


    End Structure

End Module
