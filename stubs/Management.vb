' Stand-in for System.Management's WMI query classes (WMI is absent under Mono; the framework
' reference is left out of the build): only what the DM645 screens call. "SELECT * FROM
' Win32_SerialPort" lists the serial ports of USB devices: here the simulated NFC reader's port
' while it runs (stubs/NfcReader.vb), with its PNPDeviceID and DeviceID (the port name).
Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly wmiClass As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            wmiClass = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Dim found As New List(Of ManagementObject)
            If wmiClass.Equals("Win32_SerialPort", StringComparison.OrdinalIgnoreCase) AndAlso SysaRex.NfcReader.PortName IsNot Nothing Then
                found.Add(New ManagementObject From {{"PNPDeviceID", "USB\VID_2047&PID_0300\SIM0001"}, {"DeviceID", SysaRex.NfcReader.PortName}})
            End If
            Return found
        End Function
    End Class

    ''' <summary>One WMI instance: its properties by name.</summary>
    Public Class ManagementObject
        Inherits Dictionary(Of String, Object)
    End Class

    Public Class ManagementException
        Inherits Exception
    End Class

End Namespace
