' Stand-in for the NFC reader of the DM645 screens (a USB serial device, VID 2047 PID 0300, 115200
' baud) with a DM645 device's tag on it, on a pseudo-terminal whose slave the WMI stand-in lists as
' the reader's port. SYSAREX_NFC = DM645LP (loop-powered mA indicator) or DM645TM (temperature
' indicator) starts it with that device on the reader; unset: no reader. Frames both ways are
' FE cmd len payload. COMM_START answers the firmware version and starts reader/writer polling (as
' RW_START does; RW_STOP and COMM_END stop it); polling with the tag in the field, the reader
' reports it (RW_TYPE_DATA) and its NDEF message (RW_PAYLOAD_DATA, 249 bytes a frame);
' RW_WRITE_TAG writes a Text record to the tag, answers RW_STATUS_DATA and reads the tag again.
' Lifting the tag reports NFC_MODE_LOST. The device takes the written text as a command (CON and
' a configuration, CAL1..CAL4, MAX, CLR), keeps what it is given and writes its own record back.
Imports System.Runtime.InteropServices

Public Module NfcReader

    ''' <summary>The reader's serial port (the pseudo-terminal's slave); Nothing when no reader runs.</summary>
    Public PortName As String
    ''' <summary>The device whose tag lies on the reader.</summary>
    Public Tag As Dm645Tag
    Public Const Firmware As String = "NFC reader 1.0 (simulated)"
    Private master As Integer = -1
    Private running, polling, inField As Boolean
    Private worker As Threading.Thread
    Private ReadOnly gate As New Object

    <DllImport("libc")> Private Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="read")> Private Function ReadFd(ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="write")> Private Function WriteFd(ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="close")> Private Function CloseFd(ByVal fd As Integer) As Integer
    End Function

    Sub New()
        Dim setting As String = Environment.GetEnvironmentVariable("SYSAREX_NFC")
        If setting = "DM645LP" OrElse setting = "DM645TM" Then Start(setting)
    End Sub

    ''' <summary>Starts the reader with the tag of a DM645LP or DM645TM device on it.</summary>
    Public Sub Start(ByVal model As String)
        [Stop]()
        Tag = New Dm645Tag(model)
        inField = True
        master = posix_openpt(&H902) ' O_RDWR Or O_NOCTTY Or O_NONBLOCK
        grantpt(master)
        unlockpt(master)
        PortName = Marshal.PtrToStringAnsi(ptsname(master))
        running = True
        worker = New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    ''' <summary>Unplugs the reader.</summary>
    Public Sub [Stop]()
        If Not running Then Return
        running = False
        worker.Join()
        CloseFd(master)
        PortName = Nothing
        polling = False
    End Sub

    ''' <summary>Takes the tag out of the field (False) or brings it back (True).</summary>
    Public Sub Contact(ByVal present As Boolean)
        SyncLock gate
            inField = present
            If Not polling Then Return
            If present Then ReportTag() Else Send(&H3, {})
        End SyncLock
    End Sub

    Private Sub Serve()
        Dim buffer(1023) As Byte
        Dim pending As New List(Of Byte)
        Do While running
            Dim n As Integer = ReadFd(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            If n <= 0 Then
                Threading.Thread.Sleep(10)
                Continue Do
            End If
            pending.AddRange(buffer.Take(n))
            Do
                Dim start As Integer = pending.IndexOf(&HFE)
                If start < 0 Then pending.Clear()
                If start > 0 Then pending.RemoveRange(0, start)
                If pending.Count < 3 OrElse pending.Count < 3 + pending(2) Then Exit Do
                Dim payload() As Byte = pending.Skip(3).Take(pending(2)).ToArray()
                Dim command As Byte = pending(1)
                pending.RemoveRange(0, 3 + payload.Length)
                SyncLock gate
                    Answer(command, payload)
                End SyncLock
            Loop
        Loop
    End Sub

    Private Sub Answer(ByVal command As Byte, ByVal payload() As Byte)
        Select Case command
            Case &H80, &HE0 ' COMM_START, RW_START
                If command = &H80 Then Send(&H1, Text.Encoding.ASCII.GetBytes(Firmware))
                polling = True
                ReportTag()
            Case &H81, &HE1 ' COMM_END, RW_STOP
                polling = False
            Case &HE3 ' RW_WRITE_TAG: an NDEF Text record (header, type length, payload length, "T", status, "en")
                If polling AndAlso inField AndAlso payload.Length > 7 AndAlso payload(3) = &H54 Then
                    Tag.Write(payload.Skip(7).ToArray())
                    Send(&H66, Text.Encoding.ASCII.GetBytes("Tag write complete"))
                    ReportTag()
                Else
                    Send(&H66, Text.Encoding.ASCII.GetBytes("Tag write failed"))
                End If
        End Select
    End Sub

    Private Sub ReportTag()
        If Not polling OrElse Not inField Then Return
        Send(&H63, {4})
        Dim message() As Byte = Tag.Message()
        For offset As Integer = 0 To message.Length - 1 Step 249
            Send(&H65, message.Skip(offset).Take(249).ToArray())
        Next
    End Sub

    Private Sub Send(ByVal command As Byte, ByVal payload() As Byte)
        Dim frame() As Byte = New Byte() {&HFE, command, CByte(payload.Length)}.Concat(payload).ToArray()
        WriteFd(master, frame, New IntPtr(frame.Length))
    End Sub

End Module

''' <summary>The DM645 device behind the tag: its record text as the device writes it (the layout the
''' screen reads), a live input, and the commands it takes from what the host writes.</summary>
Public Class Dm645Tag
    Public ReadOnly Model As String
    Public ReadOnly Data() As Byte
    ''' <summary>DM645TM: the input reading taken at each calibration point CAL1..CAL4.</summary>
    Public ReadOnly Cal(4) As Single
    ''' <summary>DM645TM: min/max tracking is on (MAX).</summary>
    Public MinMaxOn As Boolean
    Private ReadOnly born As Date = Date.Now
    Private measured As Date

    Public Sub New(ByVal model As String)
        Me.Model = model
        If model = "DM645LP" Then
            ReDim Data(238)
            Put(0, BitConverter.GetBytes(1S))
            PutString(2, 24, "SIM-TAG-01")
            PutString(26, 24, "www.example.com")
            Data(54) = 50      ' model
            Data(57) = 1       ' decimal places
            Data(58) = 1       ' string units
            Data(59) = 17      ' mA
            Data(60) = 30      ' %
            Put(70, BitConverter.GetBytes(20S))
            Put(86, BitConverter.GetBytes(0.0F))    ' display low
            Put(90, BitConverter.GetBytes(100.0F))  ' display high
            PutString(142, 6, "")
            PutString(148, 6, "")
            Put(172, BitConverter.GetBytes(4.0F))   ' input reading at 4 mA
            Put(176, BitConverter.GetBytes(20.0F))  ' input reading at 20 mA
        Else
            ReDim Data(167)
            Put(0, BitConverter.GetBytes(1S))
            PutString(2, 24, "SIM-TAG-02")
            PutString(26, 24, "www.example.com")
            Put(52, BitConverter.GetBytes(60S))     ' log rate
            Put(56, BitConverter.GetBytes(2S))      ' model
            Put(70, BitConverter.GetBytes(1000S))   ' max logs
            Put(72, BitConverter.GetBytes(52.5F))
            Put(76, BitConverter.GetBytes(-1.5F))
            Put(80, BitConverter.GetBytes(-50.0F))
            Put(84, BitConverter.GetBytes(150.0F))
            PutString(142, 10, "C")
        End If
    End Sub

    ''' <summary>The live input: DM645LP the loop current in mA, DM645TM the temperature in °C.</summary>
    Public Function Input() As Single
        Dim phase As Double = 2 * Math.PI * (Date.Now - born).TotalSeconds / 60
        Return CSng(If(Model = "DM645LP", 12 + 4 * Math.Sin(phase), 21 + 2 * Math.Sin(phase)))
    End Function

    Public Function [Single](ByVal offset As Integer) As Single
        Return BitConverter.ToSingle(Data, offset)
    End Function

    ''' <summary>The NDEF message the device keeps on its tag, process values made now.</summary>
    Public Function Message() As Byte()
        If Model = "DM645LP" Then
            Dim value As Single = Input()
            Dim ma As Single = If([Single](176) = [Single](172), value, 4 + 16 * (value - [Single](172)) / ([Single](176) - [Single](172)))
            Put(204, BitConverter.GetBytes(ma))
            Dim share As Double = (ma - 4) / 16, power As Double = {1, 1 / 2, 1 / 3, 3 / 2, 5 / 2, 2, 3}(Math.Min(CInt(Data(62)), 6))
            Put(208, BitConverter.GetBytes(CSng(4 + 16 * Math.Sign(share) * Math.Abs(share) ^ power))) ' maths corrected mA
            ' short record with an empty ID: header, type length, payload length, ID length, "T", status, "en"
            Return New Byte() {&HD9, 1, CByte(Data.Length + 3), 0, &H54, 2, &H65, &H6E}.Concat(Data).ToArray()
        End If
        If (Date.Now - measured).TotalSeconds >= 1 Then Measure()
        Dim length As Integer = Data.Length + 3
        Return New Byte() {&HC1, 1, 0, 0, CByte(length >> 8), CByte(length And 255), &H54, 2, &H65, &H6E}.Concat(Data).ToArray()
    End Function

    ''' <summary>DM645TM: a reading of the input (one a second at most) with its time, kept as min or max
    ''' when tracking is on.</summary>
    Private Sub Measure()
        Dim value As Single = Input()
        measured = Date.Now
        Put(100, BitConverter.GetBytes(value))
        PutTime(112, measured)
        If MinMaxOn AndAlso value < [Single](88) Then Put(88, BitConverter.GetBytes(value)) : PutTime(130, measured)
        If MinMaxOn AndAlso value > [Single](92) Then Put(92, BitConverter.GetBytes(value)) : PutTime(136, measured)
    End Sub

    ''' <summary>What the host wrote: a command and its data.</summary>
    Public Sub Write(ByVal written() As Byte)
        Dim command As String = System.Text.Encoding.ASCII.GetString(written, 0, Math.Min(4, written.Length)).TrimEnd(Chr(0))
        If Model = "DM645LP" Then
            If command.StartsWith("CON") Then Array.Copy(written, 3, Data, 0, Math.Min(written.Length - 3, 204))
            If command = "CAL1" Then Put(172, BitConverter.GetBytes(Input()))
            If command = "CAL2" Then Put(176, BitConverter.GetBytes(Input()))
        Else
            If command Like "CAL[1-4]" Then Cal(Val(command.Substring(3))) = Input()
            If command = "MAX" Then MinMaxOn = True
            If command = "MAX" OrElse command = "CLR" Then
                Measure()
                Array.Copy(Data, 100, Data, 88, 4) : Array.Copy(Data, 112, Data, 130, 6)
                Array.Copy(Data, 100, Data, 92, 4) : Array.Copy(Data, 112, Data, 136, 6)
            End If
        End If
    End Sub

    Private Sub Put(ByVal offset As Integer, ByVal bytes() As Byte)
        Array.Copy(bytes, 0, Data, offset, bytes.Length)
    End Sub

    Private Sub PutString(ByVal offset As Integer, ByVal length As Integer, ByVal s As String)
        Put(offset, System.Text.Encoding.ASCII.GetBytes(s.PadRight(length)))
    End Sub

    Private Sub PutTime(ByVal offset As Integer, ByVal t As Date)
        Put(offset, New Byte() {t.Day, t.Month, t.Year - 2000, t.Hour, t.Minute, t.Second})
    End Sub
End Class
