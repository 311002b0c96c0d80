' Stand-in for the vendor FTDI D2XX driver declarations (ftd2xx.dll, a Windows DLL not to be had
' here): only the members the comms modules call. The one attached device is SimDevice.
Imports System.Runtime.CompilerServices

Public Module d2xx

    Public Const FT_OK As Integer = 0
    Public Const FT_INVALID_HANDLE As Integer = 1
    Public Const FT_DEVICE_NOT_FOUND As Integer = 2
    Public Const FT_IO_ERROR As Integer = 4
    Public Const FT_INVALID_PARAMETER As Integer = 6
    Public Const FT_FAILED_TO_WRITE_DEVICE As Integer = 10
    ''' <summary>The project's own value (Globals.FT_ERRORS.FT_TIMEOUT), not a driver one.</summary>
    Public Const FT_TIMEOUT As Integer = 19
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public Const FT_FLOW_NONE As Integer = 0
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2
    Public Const PURGE_RX As Integer = 1
    Public Const PURGE_TX As Integer = 2
    Public Const FT_DATA_BITS_8 As Byte = 8
    Public Const FT_STOP_BITS_1 As Byte = 0
    Public Const FT_PARITY_NONE As Byte = 0
    Private Const FT_LIST_NUMBER_ONLY As Integer = &H80000000
    Private Const FT_LIST_BY_INDEX As Integer = &H40000000
    Private Const FT_OPEN_BY_SERIAL As Integer = 1

    Public FT_Handle As Integer
    Public FT_Status As Integer
    Public FT_Serial_Number As String
    Public FT_Description As String

    Private openHandle As Integer
    Private rxQueue As New List(Of Byte)

    Public Sub Sleep(ByVal ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub

    Public Function FT_GetNumberOfDevices(ByRef count As Integer, ByVal buffer As String, ByVal flags As Integer) As Integer
        If flags <> FT_LIST_NUMBER_ONLY Then Return FT_INVALID_PARAMETER
        count = If(SimDevice.Serial Is Nothing, 0, 1)
        Return FT_OK
    End Function

    ''' <summary>Serial number (flags ...1) or description (...2) of device index, NUL-terminated.</summary>
    Public Function FT_GetDeviceString(ByVal index As Integer, ByRef buffer As String, ByVal flags As Integer) As Integer
        If SimDevice.Serial Is Nothing OrElse index <> 0 OrElse (flags And FT_LIST_BY_INDEX) = 0 Then Return FT_DEVICE_NOT_FOUND
        buffer = If((flags And 3) = FT_OPEN_BY_SERIAL, SimDevice.Serial, SimDevice.Description) & ChrW(0)
        Return FT_OK
    End Function

    Public Function FT_OpenByDescription(ByVal description As String, ByVal flags As Integer, ByRef handle As Integer) As Integer
        If SimDevice.Serial Is Nothing OrElse description <> SimDevice.Description Then Return FT_DEVICE_NOT_FOUND
        openHandle += 1
        handle = openHandle
        rxQueue.Clear()
        Return FT_OK
    End Function

    Public Function FT_Close(ByVal handle As Integer) As Integer
        If handle = 0 OrElse handle <> openHandle Then Return FT_INVALID_HANDLE
        openHandle += 1
        Return FT_OK
    End Function

    Private Function Check(ByVal handle As Integer) As Integer
        Return If(handle <> 0 AndAlso handle = openHandle, FT_OK, FT_INVALID_HANDLE)
    End Function

    ''' <summary>
    ''' This and the setters after it only check the handle and ignore every other argument, whereas
    ''' the D2XX driver applies the setting to the device.
    ''' </summary>
    Public Function FT_ResetDevice(ByVal handle As Integer) As Integer
        Return Check(handle)
    End Function

    Public Function FT_SetBaudRate(ByVal handle As Integer, ByVal baud As Integer) As Integer
        Return Check(handle)
    End Function

    Public Function FT_SetDataCharacteristics(ByVal handle As Integer, ByVal wordLength As Byte, ByVal stopBits As Byte, ByVal parity As Byte) As Integer
        Return Check(handle)
    End Function

    Public Function FT_SetFlowControl(ByVal handle As Integer, ByVal flow As Integer, ByVal xon As Byte, ByVal xoff As Byte) As Integer
        Return Check(handle)
    End Function

    Public Function FT_SetTimeouts(ByVal handle As Integer, ByVal readTimeout As Integer, ByVal writeTimeout As Integer) As Integer
        Return Check(handle)
    End Function

    Public Function FT_SetLatencyTimer(ByVal handle As Integer, ByVal timer As Byte) As Integer
        Return Check(handle)
    End Function

    ''' <summary>
    ''' The receive queue is emptied before the handle is checked, so even a stale handle clears it;
    ''' the D2XX driver rejects an invalid handle without purging anything.
    ''' </summary>
    Public Function FT_Purge(ByVal handle As Integer, ByVal mask As Integer) As Integer
        If (mask And FT_PURGE_RX) <> 0 Then rxQueue.Clear()
        Return Check(handle)
    End Function

    Public Function FT_GetQueueStatus(ByVal handle As Integer, ByRef count As Integer) As Integer
        count = rxQueue.Count
        Return Check(handle)
    End Function

    ''' <summary>
    ''' The caller passes the first element of its buffer ByRef; the rest is reached through it.
    ''' Each write is one whole request to the device, whose reply is queued at once.
    ''' </summary>
    Public Function FT_Write_Bytes(ByVal handle As Integer, ByRef first As Byte, ByVal count As Integer, ByRef written As Integer) As Integer
        If Check(handle) <> FT_OK Then Return FT_INVALID_HANDLE
        Dim frame(count - 1) As Byte
        For i As Integer = 0 To count - 1
            frame(i) = Unsafe.Add(first, i)
        Next
        written = count
        Dim reply As Byte() = SimDevice.Transact(frame)
        If reply IsNot Nothing Then rxQueue.AddRange(reply)
        Return FT_OK
    End Function

    ''' <summary>
    ''' Returns at once with whatever replies are queued, possibly fewer than count; the D2XX
    ''' driver's read waits up to the read timeout for count bytes.
    ''' </summary>
    Public Function FT_Read_Bytes(ByVal handle As Integer, ByRef first As Byte, ByVal count As Integer, ByRef got As Integer) As Integer
        If Check(handle) <> FT_OK Then got = 0 : Return FT_INVALID_HANDLE
        got = Math.Min(count, rxQueue.Count)
        For i As Integer = 0 To got - 1
            Unsafe.Add(first, i) = rxQueue(i)
        Next
        rxQueue.RemoveRange(0, got)
        Return FT_OK
    End Function

End Module
