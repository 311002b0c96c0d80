' Stand-in for My.Computer.Ports (Microsoft.VisualBasic.Devices.Ports): OpenSerialPort, the one
' member the DM645 screens call. Mono's SerialPort refuses a pseudo-terminal (its modem-line ioctl
' gets ENOTTY) and never raises DataReceived on Linux, so a /dev/pts port (the simulated NFC
' reader's, stubs/NfcReader.vb) is opened raw and handed to Mono's own SerialPortStream, and a
' watcher thread raises DataReceived while bytes wait, as the framework does on Windows.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.InteropServices

Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Ports As New SerialPorts
    End Class
End Namespace

Public Class SerialPorts
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    <DllImport("libc", EntryPoint:="open")> Private Shared Function OpenFile(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function tcgetattr(ByVal fd As Integer, ByVal termios() As Byte) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(ByVal termios() As Byte)
    End Sub
    <DllImport("libc")> Private Shared Function tcsetattr(ByVal fd As Integer, ByVal action As Integer, ByVal termios() As Byte) As Integer
    End Function

    Public Function OpenSerialPort(ByVal portName As String, ByVal baudRate As Integer) As SerialPort
        Dim port As New SerialPort(portName, baudRate)
        If portName.StartsWith("/dev/pts/") Then
            Dim fd As Integer = OpenFile(portName, &H902) ' O_RDWR Or O_NOCTTY Or O_NONBLOCK
            If fd < 0 Then Throw New IO.IOException("The port '" & portName & "' does not exist.")
            Dim termios(127) As Byte
            tcgetattr(fd, termios)
            cfmakeraw(termios)
            tcsetattr(fd, 0, termios)
            Dim streamType As Type = GetType(SerialPort).Assembly.GetType("System.IO.Ports.SerialPortStream")
            Dim stream As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(streamType)
            streamType.GetField("fd", Hidden).SetValue(stream, fd)
            streamType.GetField("read_timeout", Hidden).SetValue(stream, port.ReadTimeout)
            streamType.GetField("write_timeout", Hidden).SetValue(stream, port.WriteTimeout)
            GetType(SerialPort).GetField("stream", Hidden).SetValue(port, stream)
            GetType(SerialPort).GetField("is_open", Hidden).SetValue(port, True)
        Else
            port.Open()
        End If
        Dim raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", Hidden, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim watcher As New Threading.Thread(
            Sub()
                Try
                    Do While port.IsOpen
                        If port.BytesToRead > 0 Then raise.Invoke(port, {Nothing})
                        Threading.Thread.Sleep(5)
                    Loop
                Catch ex As Exception
                    ' the port was closed meanwhile
                End Try
            End Sub)
        watcher.IsBackground = True
        watcher.Start()
        Return port
    End Function
End Class
