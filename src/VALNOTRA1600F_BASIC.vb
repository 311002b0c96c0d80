' A Windows Forms form class whose designer-managed half declares its controls, builds them in the
' constructor and releases them in Dispose. The fields at the end hold state shared by the form's
' other members: choice lists for relay actions and sensor sources, measurement ranges, file
' names, and flags for connection, editing and config loading. Every control is declared
' WithEvents, so event handlers anywhere in the partial class can attach to it with a Handles
' clause. The controls must exist before any handler runs, so InitializeComponent has to stay the
' first step of the constructor.
Imports System.IO
Imports DotNetUpdater
Imports System.Text.Encoding
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Double
Imports System.Data.SqlClient


Imports System.Windows.Forms.DataVisualization.Charting


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and lays out every control before anything else touches them; code added here must
    ''' come after InitializeComponent, or it will find the WithEvents fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base class dispose the form and its child controls even if
        ' releasing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched. components stays Nothing when no non-visual component was added to
            ' the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last in every case, so the window handle and the controls are freed after the
            ' owned components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so Timer1, Timerscan and Timer2 to Timer5
    ''' can update controls directly without Invoke. Their ticks never overlap the form's other
    ''' event handlers.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents OutSignal As System.Windows.Forms.Label
    Friend WithEvents PanelChALiveData As System.Windows.Forms.Panel
    Friend WithEvents Frequency_A As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown values are Decimal and are clamped to the control's Minimum and Maximum, so
    ''' any code that sets Value outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Excitation_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelChASensor As System.Windows.Forms.Panel
    Friend WithEvents PresetA As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPresetA As System.Windows.Forms.CheckBox
    Friend WithEvents CutHigh_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents CutLow_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelSensorAcutHigh As System.Windows.Forms.Label
    Friend WithEvents LabelSensorAcutLow As System.Windows.Forms.Label
    Friend WithEvents SampleTime_A As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSensorASample As System.Windows.Forms.Label
    Friend WithEvents SignalType_A As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSensorASignal As System.Windows.Forms.Label
    Friend WithEvents ResetRelay As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents SignalOutLow As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' BipolarVoltsOut, VoltsOut and mAOut are radio buttons that share their parent container, so
    ''' checking one of them clears the other two automatically.
    ''' </summary>
    Friend WithEvents BipolarVoltsOut As System.Windows.Forms.RadioButton
    Friend WithEvents SignalOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents VoltsOut As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mAOut As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ProcessOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TagNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblProcessOutUnits As System.Windows.Forms.Label
    Friend WithEvents ProcessOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents RelaySetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents LabelSetpoint As System.Windows.Forms.Label
    Friend WithEvents RelayActions As System.Windows.Forms.ComboBox
    Friend WithEvents LabelHyst As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents RelayHyst As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelayUnits2 As System.Windows.Forms.Label
    Friend WithEvents PanelTripAction As System.Windows.Forms.Panel
    Friend WithEvents lblRelayUnits1 As System.Windows.Forms.Label
    Friend WithEvents PanelChBSensor As System.Windows.Forms.Panel
    Friend WithEvents PanelControl As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ControlActiveAction As System.Windows.Forms.ComboBox
    Friend WithEvents SignalType_B As System.Windows.Forms.ComboBox
    Friend WithEvents lblchBsignal As System.Windows.Forms.Label
    Friend WithEvents lblsensorbtype As System.Windows.Forms.Label
    Friend WithEvents LabelSensorAType As System.Windows.Forms.Label
    Friend WithEvents PanelChBLiveData As System.Windows.Forms.Panel
    Friend WithEvents lblprocessunits4 As System.Windows.Forms.Label
    Friend WithEvents Discrete_state As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Booleans declared with Dim start as False, so the form starts out unconnected and not
    ''' editing until code sets these flags.
    ''' </summary>
    Dim connection As Boolean
    ''' <summary>
    ''' Holds the status value of type Globals.FT_ERRORS that is kept at form level between calls.
    ''' </summary>
    Dim ret As Globals.FT_ERRORS
    ''' <summary>
    ''' A six-entry list of relay action names. SingleAction is the same list without its last
    ''' entry, "Pulse (Total B signal)". Because the shared entries keep the same order, the same
    ''' index names the same action in either list; for example, index 4 is "Pulse (Total A signal)"
    ''' in both.
    ''' </summary>
    Dim DualAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)", "Pulse (Total B signal)"}
    Dim SingleAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)"}
    ''' <summary>
    ''' A six-entry list of sensor source names. singlesensor holds only its first two entries, so
    ''' indexes 0 and 1 mean Rate(A) and Total(A) in either list.
    ''' </summary>
    Dim Dualsensor() As String = {"Rate(A)", "Total(A)", "Rate(B)", "Total(B)", "Rate Function", "Total function"}
    Dim singlesensor() As String = {"Rate(A)", "Total(A)"}
    Dim outputUnits As String
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean

    ''' <summary>
    ''' String fields declared without a value start as Nothing, not as an empty string, until code
    ''' assigns them.
    ''' </summary>
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim output_units As String
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    ''' <summary>
    ''' As a Byte, Lin_Type, like the public max_segments, max_poly_coefficients and
    ''' max_X_Y_coefficients below, can hold only 0 to 255. Assigning a larger value raises an
    ''' OverflowException.
    ''' </summary>
    Dim Lin_Type As Byte
    ''' <summary>
    ''' These fields are Public, unlike the Dim fields around them, so other forms can read or set
    ''' them on this instance.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Private CallingForm As Object    'Form or MDIParent depending how launched

    ''' <summary>
    ''' Declared with no size, so mlabel is Nothing until an array is assigned to it. Indexing it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' These minimum and maximum values are Decimal, like NumericUpDown.Value, so they can be
    ''' copied to and from those controls without binary floating-point rounding. For example, 0.1
    ''' is stored exactly.
    ''' </summary>
    Dim inmin1 As Decimal
    Dim inmax1 As Decimal
    Dim outmin1 As Decimal
    Dim outmax1 As Decimal

    Dim input_units As String
    ''' <summary>
    ''' min_process and max_process pair up with min_setpoint and max_setpoint as lower and upper
    ''' bounds; each pair starts at 0 until code sets it.
    ''' </summary>
    Dim min_process As Decimal
    Dim max_process As Decimal
    Dim min_setpoint As Decimal
    Dim max_setpoint As Decimal

    ''' <summary>
    ''' Ten separate string slots, Data_1 to Data_10, each starting as Nothing.
    ''' </summary>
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

    Dim ReadingConfig As Boolean = False    'flag to tell form control change is being done while reading a config file in and is not an operator action
    ''' <summary>
    ''' Together with readicon, recordicon and sync, these flags start as False and are shared
    ''' across the form's handlers.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

End Class
