' Declares the designer-managed half of a Windows Forms window whose controls are grouped into a
' monitor panel and a calibration panel. The constructor builds the controls first, and Dispose
' tears down the component container before handing off to the base form. Fields below the control
' list keep form-wide state that is shared across event handlers: connection and editing flags,
' logging counters, range limits, received data strings and icon flags.
Imports System.IO.Ports
Imports System.Management
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TTR_HTR_V
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control fields stay Nothing until InitializeComponent assigns them, so any code that touches
    ''' a control must run after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components is Nothing when no components were
            ' registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and child controls here, so this must stay
            ' the last step.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object to one of
    ''' these fields moves its handlers to that object.
    ''' </summary>
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents LabelOffset As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChangeSensor As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SensorOffset_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents updownhigh_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents updownlow_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCh1Process_degF As System.Windows.Forms.Label
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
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
    Friend WithEvents ButtonPreset10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
    ''' directly without marshaling.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Class-level Dim fields are Private; the Booleans start False and the strings start as
    ''' Nothing.
    ''' </summary>
    Dim connection As Boolean
    Dim offset As Boolean 'says user wishes to type in offset value
    Dim edit_sensor As Boolean
    Dim my_filename As String ' sets the file name part for the save file
    Dim filename As String ' just the file name
    Dim logTimer As Integer
    Dim logRate As Integer

    Dim my_time As String
    Dim my_date As String

    ''' <summary>
    ''' As a Byte this holds 0 to 255 and starts at 0.
    ''' </summary>
    Dim Lin_Type As Byte

    ''' <summary>
    ''' These Public fields can be read and set by other forms holding a reference to this one.
    ''' </summary>
    Public PresentTab As Byte ' holds the indication of the tab number when switching tabs
    Public setup As Boolean

    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Declared As Object so any caller can be stored; member calls on it are resolved late at run
    ''' time.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' The array stays Nothing until it is sized or assigned, so indexing it before then throws.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean


    ''' <summary>
    ''' Decimal keeps range limits free of binary rounding when they are compared or displayed.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim input_units As String
    Dim Mode As String ' mode of operation
    Dim min_process As Decimal 'minimum process range
    Dim max_process As Decimal 'maximum process value
    Dim deg_F As Byte

    ''' <summary>
    ''' These ten strings start as Nothing, so calling members such as Length on them before
    ''' assignment throws.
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


    ''' <summary>
    ''' All four flags start False until a handler sets them.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

End Class
