' Holds the control fields and form-level state of a Windows Forms window. The constructor builds
' the controls through InitializeComponent. Dispose tears down the component container before the
' base form releases its own resources. None of the state fields is assigned in this file, so each
' starts at its type default (False, zero or Nothing) until other code sets it.
Imports System.Threading
Imports System.Drawing.Printing
Imports SysaRex.calc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HTR_PT100_PROBE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses. Assigning a
    ''' new control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents LBLtITLE As System.Windows.Forms.Label
    Friend WithEvents PanelTempUnits As System.Windows.Forms.Panel
    Friend WithEvents DegF As System.Windows.Forms.RadioButton
    Friend WithEvents DegC As System.Windows.Forms.RadioButton
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOffset As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal10000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal2000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal2000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal500R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50R As System.Windows.Forms.Button
    Friend WithEvents ButtonCalResistance As System.Windows.Forms.Button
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
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread. Their handlers can therefore touch the
    ''' controls directly, but the window stops responding while a handler runs.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

#Region "Dim declaration"
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private logRate As Integer
    ''' <summary>
    ''' Both names share the String type from the single As clause, and both start as Nothing.
    ''' </summary>
    Private my_time, my_date As String
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    ''' <summary>
    ''' Typed as Object, so any kind of caller can be stored here. Member calls through it are
    ''' resolved by late binding at run time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array is Nothing until it is sized or assigned, so indexing it before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    Private in_min, in_max As Decimal ' minimum and Maximum Value
    Private input_units As String ' units of pressure Bar. Etc
    Private Mode As String
    Private min_process, max_process As Decimal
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
    Private writeicon, readicon, recordicon As Boolean
    Private sync As Boolean


#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above stays Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the container throws.
        Try
            ' disposing is False when the call comes from the finalizer, where managed objects
            ' must not be touched. The Nothing check guards against a container that was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
