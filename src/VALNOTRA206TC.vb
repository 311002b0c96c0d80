' Declares the designer half of a Windows Forms window with a printer list, a print panel and a
' calibration panel, plus the form-wide state that the rest of the partial class shares. The
' constructor must run InitializeComponent before any control field is used, because the
' WithEvents fields stay Nothing until then. Dispose releases the designer's component container
' only on an explicit dispose, then hands off to the base form in every case. Two Win32 imports
' and their message constants let the class write a profile setting and broadcast the change to
' other windows.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Threading
Imports System.Timers
Imports System.Management


Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA206TC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Building the controls here also attaches any Handles clauses to them, so no event fires on a
    ''' control before this call completes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form release its window and resources even if disposing the
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be collected, so the container is touched only on an explicit
            ' Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls; assigning a new
    ''' instance to one of these fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents panelPrinterList As System.Windows.Forms.Panel
    Friend WithEvents SetdefaultPrinter As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PrintPanel As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtserialNumber As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensoroffset As System.Windows.Forms.Label
    Friend WithEvents lblUnits3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColdJunction As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal200_0mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4_0mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA_1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer


    Dim connection, preview, edit, offset, edit_sensor As Boolean

    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String

    Dim my_units As String

    Public PresentTab As Byte

    Public setup As Boolean

    ' Declare CON (configuration parameters) variable.
    Dim CON As USB_FTDI.CONFIG_DATA

    Dim CallingForm As Object

    ' Declare array of labels.

    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean



    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal
    Dim min_process As Decimal
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10 As String

    Private msrStreamToPrint As IO.StreamReader
    Private mftPrintFont As Drawing.Font


    ''' <summary>
    ''' &amp;HFFFF used as a window handle addresses every top-level window, so sending
    ''' WM_WININICHANGE with it notifies all of them that a profile setting changed.
    ''' </summary>
    Private Const HWND_BROADCAST As Long = &HFFFF
    Private Const WM_WININICHANGE As Long = &H1A

    ''' <summary>
    ''' The ANSI alias writes one key and value into the named section of the Windows profile; the
    ''' String arguments are marshalled as ANSI copies.
    ''' </summary>
    Private Declare Function WriteProfileString Lib "kernel32" _
    Alias "WriteProfileStringA" _
    (ByVal lpszSection As String,
         ByVal lpszKeyName As String, _
         ByVal lpszString As String) As Long

    ''' <summary>
    ''' Declaring lparam As String makes the marshaller pass a pointer to an ANSI copy of the text,
    ''' so a section name can travel with the broadcast message.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" _
    Alias "SendMessageA" _
    (ByVal hwnd As Integer,
         ByVal wMsg As Integer,
         ByVal wParam As Integer, ByVal lparam As String) As Integer


    Private writeicon, readicon, recordicon, sync As Boolean

End Class
