' Holds the designer side of a Windows Forms window: its controls, its cleanup on dispose, and
' fields shared by the form's other members, namely a data queue, a public mutex, flags, display
' limits and byte buffers. The constructor creates the controls through InitializeComponent before
' anything else can touch them.
Imports System.Threading
Imports System
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.IO.Ports
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, and managed components
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonwriteData As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusSoftwareVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelWriteReply As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CboMathsFunction As System.Windows.Forms.ComboBox
    Friend WithEvents ReadMathsFunction As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA As System.Windows.Forms.Button
    Friend WithEvents CboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReadFilter As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ExitCal As System.Windows.Forms.Button

    Dim data_to_write As Boolean

    Dim serialDataQueue As New Queue
    ''' <summary>
    ''' It is Public so code outside the form can acquire it, and a Mutex must be released by the
    ''' same thread that acquired it.
    ''' </summary>
    Public transmitMutex As New Mutex()
    Public loading As Boolean
    Public NDefLength As Integer = 0

    Dim min_display_value, max_display_value, display_default As Decimal
    Public write_data As Boolean
    ''' <summary>
    ''' Both arrays start as Nothing until something assigns them.
    ''' </summary>
    Dim ui8TxPacket(), ui8CurrentMode() As Byte
    Dim my_string, my_port_no As String
    Dim comm_port_connected As Boolean

    Private Event ScanDataRecieved As ScanDataRecievedEventHandler
    Dim CurrentTime As DateTime = DateTime.Now
    ''' <summary>
    ''' Field initializers run before the constructor body, so this buffer already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim data_buffer() As Byte = CreateSpecialByteArray(250)

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so no
    ''' control can be used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
