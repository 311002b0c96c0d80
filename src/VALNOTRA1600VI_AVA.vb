' Declares part of a Windows Forms form: its constructor, its disposal of designer-managed
' components, the WithEvents controls for output range, calibration, damping, segments, scan rate,
' monitoring and timers, and the plain state fields the form keeps between events. The constructor
' builds the controls through InitializeComponent. Dispose releases the components container
' before handing over to the base form. WithEvents lets Handles clauses bind to these controls'
' events.
Imports System
Imports System.IO
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class VALNOTRA1600VI_AVA

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field below is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the components
        ' throws.
        Try
            ' Managed components are released only when disposing is True, which is the case for
            ' an explicit Dispose call and not for finalization.
            If disposing Then
                ' The components container can be Nothing, so it is checked before Dispose is
                ' called on it.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents RadButtOut1BipolarVolts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut1Volts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut1mA As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A NumericUpDown holds a Decimal Value that is kept within its Minimum and Maximum range.
    ''' </summary>
    Friend WithEvents UpDownProcessOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents upDownProcessOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBLtITLE As System.Windows.Forms.Label
    Friend WithEvents labelLiveCal As System.Windows.Forms.Label
    Friend WithEvents cmdCal20mA As System.Windows.Forms.Button
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents DampingRise As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DampingFall As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblch1EleVal As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboMaths1 As System.Windows.Forms.ComboBox
    Friend WithEvents MathsNote As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
#End Region
    ''' <summary>
    ''' At class level, Dim makes a field Private. These fields keep their values between event
    ''' handlers for the life of the form.
    ''' </summary>
    Dim connection As Byte
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    'file handling
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String

    Dim Lin_Type As Byte
    ''' <summary>
    ''' These fields are Public, so other code holding a reference to this form can read or set
    ''' them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' This field is typed as Object, so a reference to any kind of form or object can be stored
    ''' here.
    ''' </summary>
    Dim CallingForm As Object 'Remember Whose calling
    ''' <summary>
    ''' The array is declared without a size, so it is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal matches the type of NumericUpDown.Value, so range values can move between these
    ''' fields and the controls without conversion.
    ''' </summary>
    Dim inmin1, inmax1, outmin1, outmax1 As Decimal
    Dim input_units As String
    Dim min_process, max_process As Decimal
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
End Class
