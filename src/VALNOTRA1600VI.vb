' Designer-generated half of a Windows Forms form, holding the control fields, the Dispose
' override and the form's shared state. The constructor calls InitializeComponent, which creates
' and arranges the declared controls. Event handlers and the fields below are shared with the
' form's other partial half, because both halves compile into one class.
Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports System.Threading
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Management
Imports System.String
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.Control
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container that Dispose releases; it can be Nothing, so Dispose checks it before calling it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even when releasing the components throws.
        Try
            ' When disposing is False, the call comes from finalization and managed objects are
            ' left alone, so components is only released on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses in the other partial half attach to these controls, and
    ''' assigning a new control to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblOutProcessUnits As System.Windows.Forms.Label
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SignalInLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents SignalInHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt30VCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt10VCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt30mACal_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal50VIn_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal10VIn_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50mAIn_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mAIn_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCalVoltage_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCalCurrent_1 As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ButtonPreset10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_0_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch the controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' None of these fields has an initializer, so Booleans start False, Strings start as Nothing,
    ''' and Byte, Integer and Decimal fields start at zero until the other half sets them.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private Lin_Type As Byte
    ''' <summary>
    ''' These fields are Public, unlike the others, so code outside the form can read and change
    ''' them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Private CallingForm As Object
    ''' <summary>
    ''' Array of labels that is Nothing until it is assigned, so an element access before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private mlabel As System.Windows.Forms.Label()
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps these range bounds in exact base-10, so a value such as 0.1 is held without
    ''' binary rounding.
    ''' </summary>
    Private inmin1 As Decimal
    Private inmax1 As Decimal
    Private outmin1 As Decimal
    Private outmax1 As Decimal
    Private input_units As String
    Private min_process As Decimal
    Private max_process As Decimal
    ''' <summary>
    ''' The ten data strings start as Nothing, not empty, so string methods called on them throw
    ''' until a value is assigned.
    ''' </summary>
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
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
