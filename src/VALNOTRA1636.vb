' Declares a designer-generated portion of a Windows Forms form class. It holds references to the
' form's labels, numeric up-down boxes, text boxes, buttons, panels, tool strip items and four
' timers, plus the flags, ranges and strings the rest of the class shares. Because the class is
' Partial, its other declarations merge with these into one type. The only behaviour here is
' construction, which defers to InitializeComponent, and disposal, which releases the components
' container and then the base form.
Imports System.Threading
Imports System.IO.Ports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1636
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this class attach to a control's events with a Handles clause,
    ''' and reassigning one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents lblHighBandB As System.Windows.Forms.Label
    Friend WithEvents DeadBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TripBState As System.Windows.Forms.Label
    Friend WithEvents TripAState As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtIn1ProcessHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtIn1ProcessLow As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboMaths1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxUserLin As System.Windows.Forms.CheckBox
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblelecvalue As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MathsNote As System.Windows.Forms.Label
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal20mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Dim fields in a class are Private and start as False, 0 or Nothing until some method assigns
    ''' them.
    ''' </summary>
    Dim connection As Boolean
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
    Dim Lin_Type As Byte
    ''' <summary>
    ''' These Public fields can be read and written by other forms that hold a reference to this
    ''' one.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Declared as Object, so calling its members needs a cast or late binding, and late-bound
    ''' calls are checked only at run time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array is Nothing until it is dimensioned or assigned, so indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim input_units As String
    Dim Mode As String
    Dim max_process As Decimal
    Dim min_process As Decimal
    ''' <summary>
    ''' These ten strings start as Nothing, so calling an instance member such as Length on one
    ''' before it is assigned throws.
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
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

    ''' <summary>
    ''' Until InitializeComponent runs, every control field above is Nothing, so constructor code
    ''' that uses them must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if releasing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so managed components
            ' are left alone and only the base call runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
