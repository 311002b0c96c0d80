' Declares the designer half of a Windows Forms window. It holds the child controls, a print
' document and four timers as WithEvents fields, along with private and public state fields. The
' constructor runs InitializeComponent so that the control fields are assigned before other code
' uses them. Dispose releases the component container and then hands off to the base form.
Imports System
Imports System.Windows
Imports System.Type
Imports System.IO
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports System.Data.DataTable
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA206CW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared WithEvents stay Nothing until InitializeComponent assigns them, and any
    ''' Handles clauses attach at that assignment.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if releasing the container throws, so
        ' the form's own handle and resources are still freed.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True.
            ' The Nothing check covers a form whose container was never created.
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
    ''' Because each control field is declared WithEvents, assigning a new object to it detaches
    ''' handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events are raised on the UI thread and
    ''' handlers can update controls directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SensorCal_High As System.Windows.Forms.Button
    Friend WithEvents SensorCal_Low As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button

    ''' <summary>
    ''' One Dim with a trailing As gives every listed name the type Boolean. Each one starts as
    ''' False.
    ''' </summary>
    Private connection, preview, edit, offset, edit_sensor As Boolean
    Private my_filename, filename As String
    Private logTimer, logRate As Integer
    Private my_time, my_date As String

    ''' <summary>
    ''' A class-level Dim with no modifier is Private. As a Byte, this value is limited to 0 through
    ''' 255.
    ''' </summary>
    Dim Lin_Type As Byte

    ''' <summary>
    ''' These Public fields can be read and written by any code holding the form instance. Each Byte
    ''' field is limited to 0 through 255.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    Dim CallingForm As Object
    Dim mlabel() As Label

    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' The Decimal fields start at 0 until they are assigned, so a min/max pair reads as equal
    ''' before setup.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim input_units As String
    Dim Mode As String
    Dim min_process As Decimal
    Dim max_process As Decimal
    Dim deg_F As Byte

    ''' <summary>
    ''' The Data fields start as Nothing, not as strings, until code assigns them.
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

    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As System.Drawing.Font
    ''' <summary>
    ''' These flags start as False.
    ''' </summary>
    Private writeicon, readicon, recordicon As Boolean
    Private sync As Boolean

End Class
