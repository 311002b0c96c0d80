' Declares the controls and form-level state of a Windows Forms window: a toolbar for writing,
' reading, file save and load, working save and load, scanning, help and calibration, plus a
' monitor panel and a calibration panel holding calibration buttons and text boxes. The controls
' are declared WithEvents so that handlers written with Handles clauses attach to their events.
' The constructor calls InitializeComponent, so each control field stays Nothing until that call
' returns. Dispose releases the designer component container and then the base form.
Imports System.Threading

Imports System.Data.Odbc
Imports System.text.regularexpressions
Imports System.io
Imports System.IO.Ports
Imports SysaRex.MBbuffer
Imports System.Drawing.printing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Management
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1630
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Toolbar items are Private, so only this class can reach them, while the Friend controls
    ''' below can also be used by other code in the same assembly.
    ''' </summary>
    Private WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Private WithEvents Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblunits3 As System.Windows.Forms.Label
    Friend WithEvents lblUnits2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The monitor panel groups the scan-rate selector, the monitor label and the screen and halt
    ''' buttons declared after it.
    ''' </summary>
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Private WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Private WithEvents Calibration As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The calibration panel collects the input calibration buttons (0 and 20 mA, 0 and 50 mV, 100
    ''' and 300 ohm), the 4 and 20 mA output calibration and preset buttons, and a factory reset.
    ''' </summary>
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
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
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    Dim connection As Boolean                        'true if connected to database
    Dim preview As Boolean                            ' true if displaying report in preview window
    Dim edit As Boolean                              'true  if in edit mode
    ''' <summary>
    ''' A class-level Dim is Private, and each Boolean flag starts as False until code sets it.
    ''' </summary>
    Dim offset As Boolean
    Dim edit_sensor As Boolean

    Dim my_filename As String

    '    definitions for Log timer
    Dim filename As String
    ''' <summary>
    ''' The log timer and log rate are Integers that start at 0, and the string fields start as
    ''' Nothing rather than empty.
    ''' </summary>
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date, my_units As String
    Public PresentTab As Byte
    Public setup As Boolean                    'if true = on setup screen else on main screen
    ''' <summary>
    ''' Typed As Object, so any member called on it is resolved by late binding at run time rather
    ''' than checked when compiling.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' Declared with no size, so the array is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' The range limits start at 0 each, so code comparing against them before they are set sees a
    ''' zero-width range.
    ''' </summary>
    Dim in_min, in_max, max_process, min_process As Decimal
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10 As String
    Dim writeicon, readicon, recordicon, sync As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then; components is also Nothing when the form holds no designer
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
