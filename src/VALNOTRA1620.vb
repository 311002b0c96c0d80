' Declares a Windows Forms window's designer-side members: the calibration panel and its buttons
' and text boxes, a scan-rate spinner, four timers, and form-level state fields. The constructor
' runs InitializeComponent. Dispose releases the component container before the base form's own
' cleanup.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1620
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True) and only when
            ' the container was created; on the finalizer path it is left alone.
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
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOut20mA As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalOut4mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_4mA As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Each timer is declared WithEvents so its Tick event can be handled; nothing here sets an
    ''' interval or starts it.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

#Region "Variables"
    '   flags
    Dim connection, preview, edit, offset, edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String


    'Timer for saving data to log file
    Dim logTimer As Integer
    Dim logRate As Integer


    Dim my_time As String
    Dim my_date As String
    Dim my_units As String
    ''' <summary>
    ''' A Byte holds 0 to 255, which limits how many tab positions PresentTab can record.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Private CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' These Decimal bounds start at 0, so until assigned the minimum and maximum are equal.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal
    Dim min_process As Decimal
    ''' <summary>
    ''' One Dim with a trailing As String makes all ten fields String, each starting as Nothing.
    ''' </summary>
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10 As String

    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean

    Dim sync As Boolean
#End Region

End Class
