' Declares the designer-managed half of a Windows Forms window. The constructor builds the
' controls, and Dispose releases the shared component container. The fields hold calibration
' buttons and text boxes, four timers, and plain flags, strings and numbers that the form's code
' reads and sets. WithEvents lets Handles clauses bind event handlers to these controls.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Drawing.SystemIcons
Imports System.Security.Permissions
Imports System.Math
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Threading
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Management
Imports DotNetUpdater
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent before anything else, so every control it creates exists once the
    ''' constructor returns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form's Dispose run even if releasing the container
        ' throws.
        Try
            ' Components are released only when disposing is True. On a finalizer call, where it
            ' is False, they are left alone, and a container that is Nothing is skipped.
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
    ''' Cal buttons and CalData text boxes cover four points: 0.0 V, 10.0 V, 0.5 mA and 19.5 mA.
    ''' Preset buttons cover 0.0 V, 0.5 mA and 19.5 mA.
    ''' </summary>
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
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These are WinForms timers, so their Tick events run on the UI thread and may touch the
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' Dim at class level declares a Private field, like the fields around it.
    ''' </summary>
    Dim logTimer As Integer
    Dim logRate As Integer

    Private my_time As String
    Private my_date As String
    Private Lin_Type As Byte
    ''' <summary>
    ''' These are Public, so code holding a reference to this form can read and set them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    Dim CallingForm As Object
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps these limits exact in base ten, so a value such as 0.1 is stored without
    ''' binary rounding.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    Private input_units As String
    Private Mode As String

    Private min_process As Decimal
    Private max_process As Decimal
    Private deg_F As Byte

    ''' <summary>
    ''' These are ten separate string fields rather than an array, and each stays Nothing until it
    ''' is assigned.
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


    'this big block is used for screen only updates to the icons.
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean
End Class
