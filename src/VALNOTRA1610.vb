' Declares part of a Windows Forms form: its constructor, its disposal of owned components, its
' controls with event wiring, and a set of private state fields. The constructor runs
' InitializeComponent before anything else, so the controls declared here are usable only once it
' returns. Dispose releases the components container first and then the base form, and the Finally
' block makes the base call happen even if releasing the container throws.
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports DotNetUpdater
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The attribute makes the debugger step over this constructor by default. Every WithEvents
    ''' control field starts as Nothing, so InitializeComponent must run before any code touches a
    ''' control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form always run its own disposal, even when releasing the
        ' components container throws.
        Try
            ' Owned components are released only on an explicit Dispose call, where disposing is
            ' True. On the finalizer path, other managed objects may already be gone, so they are
            ' left alone. The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses. Assigning
    ''' a new control to one of these fields moves its handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal50mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal50mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal300R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal300R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal100R As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOut20mA As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalOut4mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_4mA As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The leading underscore is needed because a VB identifier cannot begin with a digit.
    ''' </summary>
    Friend WithEvents _20mA_Trim As System.Windows.Forms.NumericUpDown
    Friend WithEvents _4mA_Trim As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so handlers can update controls
    ''' directly, but a slow handler freezes the form while it runs.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

#Region "Variables"


    '=====Sync device to pc, variables for PC ================================================
    
    Private connection As Boolean
    ''' <summary>
    ''' These flags start as False, the Boolean default, until code assigns them.
    ''' </summary>
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean


    '============================================================================================================================
    'Common variables to the screen 
    '============================================================================================================================
    Dim my_filename As String
    ''' <summary>
    ''' Dim at class level declares Private fields. These strings start as Nothing, so string calls
    ''' on them before assignment need a Nothing check.
    ''' </summary>
    Dim filename As String
    '===                                                       Read Process Log ================================================
    Dim logTimer As Integer
    Dim logRate As Integer
    Private my_time As String
    Dim my_date As String
    Private my_units As String
    '============================================================================================================================
    'Recall calling form to enable them 
    '============================================================================================================================
    Public PresentTab As Byte                                               '0 - Status/Calibration   1- SourceRead 2 Pass Throguh 3 Setup
    Public setup As Boolean                                                 '= True  Calibration/ Setup was last visited last calibrate successfull, = false Readback error. 
    'missing variables to defined
    Dim CallingForm As Object
    ''' <summary>
    ''' The array stays Nothing until it is sized with ReDim or assigned.
    ''' </summary>
    Dim mlabel() As Label                                                   'array of label to communicate with 

    '=======================================================================================
    'They configure the range high low levels 
    '=======================================================================================
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' All four limits start at 0, so a span taken as max minus min before they are set works out
    ''' to 0.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal
    Dim min_process As Decimal

    '=======================================================================================
    'Alarm set level
    '=======================================================================================
    Dim Data_1 As String
    ''' <summary>
    ''' The alarm levels are kept as strings, so comparing one with a numeric reading needs a
    ''' conversion first.
    ''' </summary>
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


#End Region
End Class
