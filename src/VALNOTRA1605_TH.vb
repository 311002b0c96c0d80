' Declares the designer-side half of the VALNOTRA1605_TH form: a constructor that builds the
' controls, a Dispose override that releases the component container, and the fields the rest of
' the partial class works with. Each control is a Friend WithEvents field, so event handlers
' declared with Handles clauses attach when the field is assigned and detach when it is
' reassigned. The private fields below the controls hold connection flags, file names, numeric
' ranges, print state and text slots, and all of them start at their type defaults until other
' code sets them.
Imports DotNetUpdater.NetSparkle
Imports System.IO.Ports
Imports System.ComponentModel
Imports FTD2XX_NET
Imports USB_FTDI
Imports System.IO
Imports System.Security
Imports System.Runtime.InteropServices.UnmanagedType
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports System.Media
Imports System.Threading
Imports System.IO.Directory
Imports System.Management
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Math
Imports ProductSetup.Functions


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1605_TH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run before anything reads a control field, because every
    ''' WithEvents field is Nothing until that call assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then; components can also be Nothing if no container was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls, so it must
            ' run in every case, which is why it sits in the Finally block.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and can update
    ''' controls directly; a tick is skipped if the thread is busy, and ticks never overlap.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A DataSet lives only in memory and keeps nothing between runs unless code writes it out.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page, and printing continues only while the handler
    ''' sets HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CboButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tag_label As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panelcal As System.Windows.Forms.Panel
    Friend WithEvents TrimmedmA As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents FinalCalBox As System.Windows.Forms.TextBox
    Friend WithEvents txtcalStage As System.Windows.Forms.TextBox
    Friend WithEvents FirstLineCalBox As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal300R As System.Windows.Forms.TextBox
    Friend WithEvents txtCal100R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents ADC_COUNTS As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4_0mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelOutputRange As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Labelerrorout As System.Windows.Forms.Label
    ''' <summary>
    ''' Each NumericUpDown holds a Decimal Value that the control clamps to its Minimum and Maximum.
    ''' Setting Value outside that range from code throws an ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ErrorOutSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelLiveCal As System.Windows.Forms.Label
    Friend WithEvents cmdCal20mA As System.Windows.Forms.Button
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' HighRange, LowRange and their _degF counterparts are separate controls, so nothing in these
    ''' declarations keeps a pair in step; any link between them depends on handler code.
    ''' </summary>
    Friend WithEvents HighRange_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowRange_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnits3 As System.Windows.Forms.Label
    Friend WithEvents HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents Panel_Loop_Preset As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PresetOutputValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetOutputcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadLiveData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print_doc As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SendToPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ConnectionWizardButton As System.Windows.Forms.Button
    Friend WithEvents PanelPresetSensor As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Presetsensor_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetSensor As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetTemperature As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSensor As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SensorOffset_degF As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensoroffset As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboSensorType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents percent_out As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mAOUT As System.Windows.Forms.Label
    Friend WithEvents ProcessData As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ElectricalSiganl As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ChangeSensor As System.Windows.Forms.Button
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls may be touched only from the
    ''' ProgressChanged or RunWorkerCompleted handlers. Those two events run back on the thread that
    ''' called RunWorkerAsync.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' These Boolean flags all start as False, so each state they track begins switched off until
    ''' code sets it.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. String.IsNullOrEmpty treats both the
    ''' same, but members called on a Nothing string throw.
    ''' </summary>
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' Both integers start at 0. Code that divides by logRate, or counts logTimer against it, has
    ''' to handle the zero case first.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private my_units As String
    ''' <summary>
    ''' PresentTab is Public and a Byte, so it holds 0 to 255, and checked arithmetic that passes
    ''' 255 throws an OverflowException. Public setup lets other code read or set the mode directly.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Private CON As CONFIG_DATA
    ''' <summary>
    ''' CallingForm is typed As Object, so it can hold any form. Its members can be reached only
    ''' through a cast or through late binding that is resolved at run time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The mlabel array stays Nothing until it is created with ReDim or assigned, so indexing it
    ''' before then throws.
    ''' </summary>
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' These range limits are Decimal, the same type as NumericUpDown.Value, so they can be copied
    ''' to and from those controls without conversion. All four start at 0.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    Private max_process As Decimal
    Private min_process As Decimal
    ''' <summary>
    ''' Data_1 to Data_10 are ten separate strings rather than an array, so code that fills them
    ''' names each one in turn, and each starts as Nothing.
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
    ''' The Dispose override releases only the components container, so this reader and the font are
    ''' not closed by it. Whatever code opens them also has to close and dispose them, or the file
    ''' stays locked.
    ''' </summary>
    Private msrStreamToPrint As IO.StreamReader ' the stream of characters to be printed
    Private mftPrintFont As Font         ' the font being used for the printout

    Private input_units As String

    ''' <summary>
    ''' Mode and input_units are plain strings with no allowed set of values enforced here, so
    ''' comparisons against them depend on the exact text that other code stores.
    ''' </summary>
    Private Mode As String
    ''' <summary>
    ''' deg_F is a Byte rather than a Boolean, so it can hold any value from 0 to 255 and starts at
    ''' 0.
    ''' </summary>
    Private deg_F As Byte
    ''' <summary>
    ''' These flags start as False, along with sync.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean
End Class
