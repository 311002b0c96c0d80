' Designer-generated part of a Windows Forms form. It declares the controls for a calibration
' panel: input points at 0 mV, 50 mV, 100 R and 300 R, output presets and trims for 4 mA and 20
' mA, a sample readout, a factory reset and a read-calibration command. It also declares four
' Windows Forms timers, file save and load toolbar buttons, and private state fields. The
' constructor only calls InitializeComponent.
Imports System.Windows.Forms
Imports System.IO.File
Imports System.ComponentModel
Imports System.Threading
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA710
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so
    ''' nothing may touch a control before this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' container is left alone then.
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
    ''' A handler declared with Handles on one of these fields is attached when the field is
    ''' assigned, and it moves to any new object assigned later.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As ToolStripButton
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0mV As TextBox
    Friend WithEvents txtCal50mV As TextBox
    Friend WithEvents ButtonCal50mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal300R As TextBox
    Friend WithEvents ButtonCal300R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal100R As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As TextBox
    Friend WithEvents ButtonPreset_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOut20mA As TextBox
    Friend WithEvents TxtCalOut4mA As TextBox
    Friend WithEvents ButtonCal_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_4mA As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As ToolStripButton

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

    Private my_units As String

    ''' <summary>
    ''' A Byte holds only 0 to 255; this field and setup are Public, so other code can change them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Private display_temperature As Boolean
    ''' <summary>
    ''' Because this is typed Object, calls on it need a cast or late binding.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array is declared without a size, so it is Nothing until it is allocated.
    ''' </summary>
    Private mlabel() As System.Windows.Forms.Label
    Private ConnectedTodevice As Boolean

    Private in_min As Decimal
    Private in_max As Decimal

    Private max_process As Decimal
    Private min_process As Decimal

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
End Class
