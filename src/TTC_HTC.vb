' Declares the controls, state fields and Win32 entry points of a Windows Forms window, plus its
' constructor and disposal. Control fields are declared WithEvents, so handler methods with
' Handles clauses attach to whatever object each field currently holds. Those fields stay Nothing
' until the constructor's call to InitializeComponent assigns them. The Dim fields are private
' state shared by the class's methods, while the Public ones can be read and set by any code
' holding a reference to the form.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TTC_HTC
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container released by Dispose when disposing is True; it may be Nothing, which Dispose
    ''' checks before using it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one detaches its
    ''' Handles-clause handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents updownhigh_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents updownlow_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChangeSensor As System.Windows.Forms.Button
    Friend WithEvents lblCh1Process_degF As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblcj As System.Windows.Forms.Label
    Friend WithEvents panelPrinterList As System.Windows.Forms.Panel
    Friend WithEvents SetdefaultPrinter As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Print_doc As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SendToPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal200mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal50mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so only this class's methods read and
    ''' change them.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    Dim Lin_Type As Byte
    ''' <summary>
    ''' These Public fields can be changed from outside the form at any time, so code reading them
    ''' cannot assume only this class has set them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Dim CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim input_units As String
    Dim Mode As String
    Dim min_process As Decimal
    Dim max_process As Decimal
    Dim deg_F As Byte
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String
    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As Font
    ''' <summary>
    ''' The A alias selects the ANSI entry point, and Declare marshals the String arguments as ANSI
    ''' to match. It writes the string under the named section and key of the Windows profile
    ''' settings.
    ''' </summary>
    Private Declare Function WriteProfileString Lib "kernel32" Alias "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName As String, ByVal lpszString As String) As Long
    ''' <summary>
    ''' Passing this handle value as hwnd to SendMessage delivers the message to every top-level
    ''' window.
    ''' </summary>
    Private Const HWND_BROADCAST As Integer = &HFFFF
    ''' <summary>
    ''' Message telling windows that profile settings changed; the lparam string names the section
    ''' that changed.
    ''' </summary>
    Private Const WM_WININICHANGE As Integer = &H1A
    ''' <summary>
    ''' SendMessage waits until each receiving window has processed the message, so a broadcast can
    ''' stall the caller while any top-level window is unresponsive.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, _
        ByVal wParam As Integer, ByVal lparam As String) As Integer


    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

    ''' <summary>
    ''' InitializeComponent creates and assigns the control fields, so any constructor code that
    ''' touches controls must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its resources even when disposing the
        ' components container throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched, so the container is skipped then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
