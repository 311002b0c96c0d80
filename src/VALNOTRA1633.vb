' Declares a Windows Forms form whose fields hold its controls and the state that its event code
' shares. DesignerGenerated marks the class as kept by the Windows Forms designer, and Partial
' lets other declarations of the same class add members. The controls include paired A and B sets
' of set point, dead band, high band and low band NumericUpDown boxes with two trip state labels.
' There are also temperature unit radio buttons, filter, segment and scan rate boxes, a
' calibration panel with resistance buttons and text boxes, and four timers. The constructor
' builds the controls through InitializeComponent, and Dispose releases the component container
' before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses on this class's methods attach to each control's events.
    ''' Each of these fields stays Nothing until something assigns it.
    ''' </summary>
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents SetPointB As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPointA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeadBandB As System.Windows.Forms.Label
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents lblHighBandB As System.Windows.Forms.Label
    Friend WithEvents DeadBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents TripBState As System.Windows.Forms.Label
    Friend WithEvents TripAState As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelTempUnits As System.Windows.Forms.Panel
    Friend WithEvents DegF As System.Windows.Forms.RadioButton
    Friend WithEvents DegC As System.Windows.Forms.RadioButton
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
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
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch the form's
    ''' controls directly. A timer raises no Tick until it is enabled.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Boolean fields start False, numeric fields start at zero and String fields start as Nothing.
    ''' Code that reads them before assigning them gets those defaults.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a larger value raises an OverflowException under
    ''' default overflow checking.
    ''' </summary>
    Dim Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Because this is typed as Object, calls through it rely on late binding. A missing member
    ''' then fails at run time rather than at compile time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until a ReDim or an assignment gives
    ''' it elements.
    ''' </summary>
    Private mlabel() As System.Windows.Forms.Label
    Private ConnectedTodevice As Boolean
    Private in_min As Decimal
    Private in_max As Decimal
    Private input_units As String
    Private Mode As String
    Private max_process As Decimal
    Private min_process As Decimal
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
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before any other code uses them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still disposes itself even if disposing the
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, where other managed
            ' objects may already be collected. The container is therefore disposed only on an
            ' explicit Dispose, and it is skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
