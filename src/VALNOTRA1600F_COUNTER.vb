' Declares the designer-generated, Partial part of a Windows Forms window. It holds the toolstrip
' buttons, panels, tab pages, inputs, labels and timers that make up the form, the fixed option
' lists, and private and public state fields. The constructor runs InitializeComponent. Dispose
' releases the components container before the base Form cleans up. Each control field is
' WithEvents, so any Handles clause on it binds only once a value is assigned to that field.
Imports System.Threading
Imports Globals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600F_COUNTER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Until InitializeComponent or other code assigns this field it is Nothing, and no
    ''' Handles-bound method receives its events.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so Tick handlers may update
    ''' controls directly, but ticks are delayed while that thread is busy.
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
    ''' <summary>
    ''' The same kind of UI-thread timer as Timer1.
    ''' </summary>
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents ranelReset As System.Windows.Forms.Panel
    Friend WithEvents ResetAllTotals As System.Windows.Forms.Button
    Friend WithEvents ResetTotalB As System.Windows.Forms.Button
    Friend WithEvents ResetTotalA As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents OutSignal As System.Windows.Forms.Label
    Friend WithEvents PanelFunctions As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents PanelChBLiveData As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents total_B As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PanelChALiveData As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents total_A As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a Value outside Minimum..Maximum to a NumericUpDown throws
    ''' ArgumentOutOfRangeException, so code that loads values into this and the other numeric
    ''' inputs must keep them inside the configured range.
    ''' </summary>
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents TotalFunction_Data As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TotalFunctionData As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panelbatchcounter As System.Windows.Forms.Panel
    Friend WithEvents totalreset_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents TotalStart_B As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Radio buttons in the same parent container uncheck each other, so CountUp_B, CountDown_B and
    ''' CountHalted_B form one choice only when they share a container.
    ''' </summary>
    Friend WithEvents CountDown_B As System.Windows.Forms.RadioButton
    Friend WithEvents CountUp_B As System.Windows.Forms.RadioButton
    Friend WithEvents Sensors As System.Windows.Forms.TabPage
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents cboSelectInputType As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Excitation_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelChBSensor As System.Windows.Forms.Panel
    Friend WithEvents PanelControl As System.Windows.Forms.Panel
    Friend WithEvents rstRelay As System.Windows.Forms.CheckBox
    Friend WithEvents rstBatch As System.Windows.Forms.CheckBox
    Friend WithEvents RstTotalA As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ControlActiveAction As System.Windows.Forms.ComboBox
    Friend WithEvents SignalType_B As System.Windows.Forms.ComboBox
    Friend WithEvents lblchBsignal As System.Windows.Forms.Label
    Friend WithEvents PanelChASensor As System.Windows.Forms.Panel
    Friend WithEvents SignalType_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TotalReset_A_count_down As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents totalreset_B_count_down As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CountHalted_A As System.Windows.Forms.RadioButton
    Friend WithEvents CountHalted_B As System.Windows.Forms.RadioButton
    Friend WithEvents lblsensorbtype As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CountActions As System.Windows.Forms.ComboBox
    Friend WithEvents Discrete_state As System.Windows.Forms.Label
    Friend WithEvents lblprocessunits1 As System.Windows.Forms.Label
    ''' <summary>
    ''' KfactorA and KfactorB expose Value as Decimal, which matches the Decimal range fields below
    ''' without conversion.
    ''' </summary>
    Friend WithEvents KfactorA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblProcesUnits2 As System.Windows.Forms.Label
    Friend WithEvents KfactorB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblprocessunits3 As System.Windows.Forms.Label
    Friend WithEvents lblprocessunits4 As System.Windows.Forms.Label
    Friend WithEvents lblprocessunits5 As System.Windows.Forms.Label
    Friend WithEvents count_A As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents count_B As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents setpresetb As System.Windows.Forms.CheckBox
    Friend WithEvents SetPresetA As System.Windows.Forms.CheckBox
    Friend WithEvents PresetA As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetB As System.Windows.Forms.NumericUpDown
    Friend WithEvents history As System.Windows.Forms.TabPage
    Friend WithEvents DeviceLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonresetHistory As System.Windows.Forms.Button
    Friend WithEvents SoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents powerup As System.Windows.Forms.Label
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents OperationalTime As System.Windows.Forms.Label
    Friend WithEvents Labeloptime As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Class-level Dim declares a Private field, so this and the other Dim fields here are no more
    ''' visible than the Private ones.
    ''' </summary>
    Dim connection As Boolean

    Dim ret As FT_ERRORS


    ''' <summary>
    ''' Six entries. Index 5 is the only one missing from SingleAction.
    ''' </summary>
    Dim DualAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)", "Pulse (Total B signal)"}
    ''' <summary>
    ''' Equals DualAction without its last entry, so indexes 0 to 4 name the same action in both
    ''' lists, and index 5 exists only in DualAction.
    ''' </summary>
    Dim SingleAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)"}
    ''' <summary>
    ''' Three entries against one in singlesensor. An index above 0 is valid only when this list is
    ''' in use.
    ''' </summary>
    Dim Dualsensor() As String = {"Total(A)", "Total(B)", "Total function"}
    Dim singlesensor() As String = {"Total(A)"}


    ''' <summary>
    ''' A separate field from output_units, so writing one leaves the other unchanged.
    ''' </summary>
    Dim outputUnits As String

    ''' <summary>
    ''' No initializer, so all four flags start False.
    ''' </summary>
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' Distinct from filename, so each keeps its own path.
    ''' </summary>
    Dim my_filename As String

    Private filename As String

    ''' <summary>
    ''' Both start at 0 until assigned.
    ''' </summary>
    Private logTimer As Integer
    Private output_units As String
    Private logRate As Integer
    ''' <summary>
    ''' Strings start as Nothing, not empty, until assigned.
    ''' </summary>
    Dim my_time As String
    Dim my_date As String

    ''' <summary>
    ''' Byte holds 0 to 255. VB checks integer overflow by default, so storing a larger result
    ''' throws OverflowException.
    ''' </summary>
    Dim Lin_Type As Byte
    ''' <summary>
    ''' Public fields such as PresentTab and setup can be read and set from any code holding a
    ''' reference to the form.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean

    ''' <summary>
    ''' These three limits are Bytes, so each is capped at 255 and starts at 0.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    ''' <summary>
    ''' Typed As Object, so any member call on it is late bound or needs a cast first.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' The array is Nothing until ReDim or an assignment gives it elements, and indexing it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' All range fields start at 0, so until assigned, each min/max pair describes an empty span,
    ''' for example inmax1 − inmin1 = 0.
    ''' </summary>
    Private inmin1 As Decimal
    Private inmax1 As Decimal
    Private outmin1 As Decimal
    Private outmax1 As Decimal
    Private input_units As String
    Private min_process As Decimal
    Private max_process As Decimal
    Private min_setpoint As Decimal
    Private max_setpoint As Decimal

    ''' <summary>
    ''' Ten independent string slots, each Nothing until set.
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
    ''' <summary>
    ''' These flags also default to False.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

    ''' <summary>
    ''' InitializeComponent has to run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees MyBase.Dispose runs even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched. The container is also Nothing on a form that added no components to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so the base Form releases its own handles under the same
            ' rule.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
