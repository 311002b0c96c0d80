' Declares the main window of a device configuration tool: the controls for one output channel,
' four link panels, a sensor offset panel and a calibration panel, plus four timers and the state
' that form logic keeps between events. The constructor builds every control through
' InitializeComponent, and Dispose releases the component container when the form closes.
' Constants hold the USB IDs to match. Flags track USB and operation activity. Decimal, String,
' Byte and Boolean fields hold range limits, values to transmit and values received, all starting
' at their type defaults.
Option Explicit On
Imports System.Net.Dns
Imports System.ComponentModel
Imports System.Management
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers declared with Handles clauses attach to each control.
    ''' Assigning a new object to one of these fields moves those handlers to the new control. Every
    ''' field stays Nothing until InitializeComponent creates it.
    ''' </summary>
    Friend WithEvents data_dew_point As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents data_Tamb As System.Windows.Forms.Label
    Friend WithEvents data_RH As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CH1OutputSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Ch1Lowrange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lk1Source As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Ch1HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LK1HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK1LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Ch1ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LK1ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Link panels 2, 3 and 4 each declare the same set of controls: a source combo box, an
    ''' error-signal value, low and high range values and low and high signal values. Code that
    ''' loops over links must pick the matching numbered fields for each one.
    ''' </summary>
    Friend WithEvents PanelLink4 As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Lk4Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK4ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents LK4HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents LK4Signalhigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK4SignalLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK4LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents PanelLink3 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Lk3Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK3ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LK3HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LK3Signalhigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK3SignalLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK3LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents PanelLink2 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Lk2Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK2ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LK2HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LK2Signalhigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK2SignalLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK2LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents PanelLink1 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PanelOffset As System.Windows.Forms.Panel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TemperatureOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents HumidityOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The calibration controls come in channel 1 and channel 2 pairs. Each channel has a 0V and a
    ''' 10V button and a 4mA and a 20mA text box. Any change made to one channel's group should be
    ''' mirrored on the other.
    ''' </summary>
    Friend WithEvents PanelCalibration As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtCalData_20mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH2_10V As System.Windows.Forms.Button
    Friend WithEvents CalCH2_0V As System.Windows.Forms.Button
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents Preset_10V As System.Windows.Forms.Button
    Friend WithEvents Preset_0V As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_20mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH1_10V As System.Windows.Forms.Button
    Friend WithEvents CalCH1_0V As System.Windows.Forms.Button
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick handlers run on the UI thread. They can read
    ''' and write the controls and the fields below without Invoke. A long handler will freeze the
    ''' window until it returns.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents PanelFullCH2 As System.Windows.Forms.Panel
    Friend WithEvents Panel_CH2_Cal As System.Windows.Forms.Panel
    Friend WithEvents SaveCal As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents TextBoxType As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The values are typed as Long, but both fit in 16 bits: &amp;H2047 is 8263 and &amp;H8A1 is
    ''' 2209. Any comparison against them must use numbers, not hex text.
    ''' </summary>
    Const VendorID As Long = &H2047      'these are the vendor and product IDs to look for.
    Const ProductID As Long = &H8A1

    ''' <summary>
    ''' Both flags start as False. They are plain fields with no locking, so they only coordinate
    ''' work correctly while every reader and writer runs on the UI thread.
    ''' </summary>
    Dim USB_Busy As Boolean ' flag to indicate when USB port is busy with a process
    Dim Active_operation As Boolean ' Flag used to lock controls and form during active operation
    ''' <summary>
    ''' CallingForm is typed as Object, so member calls made through it are late-bound and resolve
    ''' at run time. mlabel stays Nothing until an array is assigned, and indexing it before then
    ''' throws.
    ''' </summary>
    Dim CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' All eight limits start at zero. Decimal keeps base-10 values such as 0.1 exact. If an input
    ''' pair is used as a span, equal ends give a width of zero, and Decimal division by zero throws
    ''' DivideByZeroException rather than returning infinity.
    ''' </summary>
    Private inmin1 As Decimal
    Private inmax1 As Decimal
    Private inmin2 As Decimal
    Private inmax2 As Decimal
    Private outmin1 As Decimal
    Private outmax1 As Decimal
    Private outmin2 As Decimal
    Private outmax2 As Decimal

    '******transmitted********
    Private Data_1X As String ' Temperature target User defined max of curent loop
    ''' <summary>
    ''' Until code assigns them, these ten strings are Nothing. Concatenation treats Nothing as
    ''' empty, but calling a member on one of them, such as Length, throws.
    ''' </summary>
    Private Data_2X As String ' Temperature target User defined min of current loop
    Private Data_3X As String ' Compensation mV if not using the digital input 
    Private Data_4X As String ' Compensation mV if not using the digital input
    Private Data_5X As String ' thermocouple type
    Private Data_6X As String ' Compensation channel
    Private Data_7X As String ' Compensation channel
    Private Data_8X As String ' spare
    Private Data_9X As String ' spare
    Private Data_10X As String ' spare

    '****recieved data**********************
    Dim CH1_link As Byte
    ''' <summary>
    ''' As a Byte, each link value is limited to 0 to 255. Assigning a larger value throws
    ''' OverflowException.
    ''' </summary>
    Dim CH2_Link As Byte
    Dim version As Integer
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. InitializeComponent must
    ''' run before any event or method touches a control, because every WithEvents field is Nothing
    ''' until then.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form dispose still runs even if releasing the components
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, and managed objects may
            ' already be finalized, so only the base class runs. components is Nothing when no
            ' container was created, and the test avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call frees the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
