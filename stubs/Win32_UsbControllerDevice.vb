' Stand-in for the WMI class Win32_UsbControllerDevice (System.Management's WMI is absent under
' Mono): GetList gives the device IDs of the attached USB devices, here the simulated HID device.
Public Class Win32_UsbControllerDevice
    Public Shared Function GetList() As ArrayList
        Return HIDDLLInterface.DeviceIDs()
    End Function
End Class
