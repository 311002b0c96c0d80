' Declares the form's controls and its per-form state: Fahrenheit high/low limit spinners, a
' process readout, a calibration panel with preset and calibrate buttons beside value text boxes,
' two sensor-offset spinners, four timers, file save/load toolbar buttons and a print document.
' Private flags, strings and Decimal ranges sit alongside them for connection, editing, logging
' and printing. The constructor calls InitializeComponent, and Dispose releases the component
' container before handing off to the base form.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA206TH
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handlers attached with Handles clauses follow the
    ''' field, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ChangeSensor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The high and low limits are separate NumericUpDown controls, so any rule that the low limit
    ''' stays at or below the high limit has to be kept by code, not by these declarations.
    ''' </summary>
    Friend WithEvents updownhigh_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents updownlow_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCh1Process_degF As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal1270_27R As System.Windows.Forms.Button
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
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonCalopen_circuit As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two offset spinners are declared, one with an _F suffix and one without.
    ''' </summary>
    Friend WithEvents Sensor_offset_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensoroffset As System.Windows.Forms.Label
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and can touch the
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton

    Dim connection As Boolean ' If true then connected to device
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
    ''' <summary>
    ''' Byte fields such as this one and the max_ counts below hold only 0 to 255.
    ''' </summary>
    Dim Lin_Type As Byte
    ''' <summary>
    ''' These are Public rather than Dim, so other forms can read and set them on an instance of
    ''' this form.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Declared As Object, so member calls on it are late-bound and resolved at run time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' Declared without a size, this array is Nothing until it is allocated with ReDim or assigned.
    ''' </summary>
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps range endpoints such as 0.1 exact, with none of the binary rounding a Double
    ''' would add.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    Private input_units As String
    Private Mode As String
    Private min_process As Decimal
    Private max_process As Decimal
    Private deg_F As Byte

    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String

    ''' <summary>
    ''' Held as fields rather than locals, so the reader and font persist between method calls on
    ''' the same form.
    ''' </summary>
    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As Font


    'Write port icons
    Dim writeicon As Boolean

    'Read port icons
    Dim readicon As Boolean

    'record icons
    Dim recordicon As Boolean

    'sync icons
    Dim sync As Boolean

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures MyBase.Dispose still runs when disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, where disposing is True, and
            ' only when it is not Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
