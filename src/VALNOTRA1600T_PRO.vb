' Declares a Windows Form that holds text boxes, radio buttons, numeric up-downs, labels, panels,
' a data grid, five timers and a tool strip of buttons, plus private and public fields for the
' form's working state. The constructor calls InitializeComponent, which under the designer
' pattern creates and lays out these controls. Dispose releases the designer's component container
' before handing off to the base Form. The controls are declared WithEvents, so event handlers
' elsewhere in the class can bind to them with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. The container can also be Nothing when the designer needed none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Lets the base Form release its handle and child controls; skipping it would leak the
            ' window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents RadButtInSlide As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtInKohms As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblOut1Signal As System.Windows.Forms.Label
    Friend WithEvents lblIn1Signal As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataGridChannel1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblsegments1 As System.Windows.Forms.Label
    Friend WithEvents lblCh1PerOut As System.Windows.Forms.Label
    Friend WithEvents lblCh1Proces As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents UpDownOut1High As System.Windows.Forms.NumericUpDown
    Friend WithEvents upDownOut1Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RadButtOut1BipolarVolts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut1Volts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut1mA As System.Windows.Forms.RadioButton
    Friend WithEvents txtIn1ProcessUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonmV As System.Windows.Forms.RadioButton
    Friend WithEvents LBLtITLE As System.Windows.Forms.Label
    Friend WithEvents UpDownOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelLiveCal As System.Windows.Forms.Label
    Friend WithEvents cmdCal20mA As System.Windows.Forms.Button
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblInputUnits As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblOutputProcessUnits As System.Windows.Forms.Label
    ''' <summary>
    ''' Four more UI-thread timers. Each one only fires while its Enabled is True, and their Tick
    ''' handlers run one after another rather than at the same time.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip

    Private connection, preview, edit, offset, edit_sensor As Boolean
    Private my_filename, filename As String
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' Byte limits the value to 0 through 255. Assigning a larger or negative number raises an
    ''' OverflowException unless integer overflow checks are turned off.
    ''' </summary>
    Private Lin_Type As Byte
    ''' <summary>
    ''' Public, so other forms can read or set it directly. As a Byte it has the same 0 to 255
    ''' range.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' These three public Byte limits start at 0 until something assigns them, so a loop bounded by
    ''' one runs no iterations while it is still unset.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Typed as Object, so calling any member of the stored form needs late binding or a cast. It
    ''' is Nothing until assigned.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array has no size yet and stays Nothing until it is ReDim'd or assigned. Indexing it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps the range bounds as exact base-10 values, so something like 0.1 is stored
    ''' without binary rounding error.
    ''' </summary>
    Private in_min, in_max As Decimal
    Private input_units As String
    Private min_process, max_process As Decimal
    Private deg_F As Byte
    ''' <summary>
    ''' These ten strings start as Nothing, not as empty strings, until they are assigned.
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
    ''' Four more Boolean flags, each starting as False.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean
End Class
