' Declares part of a Windows Forms window: the designer-maintained constructor, disposal logic and
' control fields, plus private state used by the form's other partial code. The controls are
' Friend WithEvents fields, so handlers elsewhere in the class can bind to them with Handles
' clauses. The constructor's InitializeComponent call is what creates them. The state fields after
' the region hold default values (False, Nothing, zero) until other code assigns them.
Imports System.Threading
Imports System.IO.Ports
Imports System.Math
Imports System.Management
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Permissions


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so any code that reads them
    ''' must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone. The container can also be Nothing if no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Holds the non-control designer components and is released in Dispose above.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field. Assigning a different control to the
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents MaxSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents signal_Label_1 As System.Windows.Forms.Label
    Friend WithEvents Profile As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridProfile As System.Windows.Forms.DataGridView
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Functions As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tag_label As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CboButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CboOut_1_source As System.Windows.Forms.ComboBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PanelOutputRange_2 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CboOut_2_source As System.Windows.Forms.ComboBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LowRangeOut2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents HighRangeOut2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents output_2_units As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents cmdCal20mA_2 As System.Windows.Forms.Button
    Friend WithEvents cmdCal4mA_2 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ErrorOutSignal_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents signal_Label_5 As System.Windows.Forms.Label
    Friend WithEvents signal_Label_4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown Value is a Decimal kept within Minimum and Maximum, and setting it outside
    ''' that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents Max_PV_profile As System.Windows.Forms.NumericUpDown
    Friend WithEvents Min_PV_profile As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents min_signal_profile As System.Windows.Forms.NumericUpDown
    Friend WithEvents Max_signal_profile As System.Windows.Forms.NumericUpDown
    Friend WithEvents Cb0SignalSelect As System.Windows.Forms.ComboBox
    Friend WithEvents ProcessUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Profile_units As System.Windows.Forms.TextBox
    Friend WithEvents profile_units_label_2 As System.Windows.Forms.Label
    Friend WithEvents profile_units_label_1 As System.Windows.Forms.Label
    Friend WithEvents ButtonCal_50V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_20V As System.Windows.Forms.Button
    Friend WithEvents txtCal20V As System.Windows.Forms.TextBox
    Friend WithEvents txtCal0V As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_0V As System.Windows.Forms.Button
    Friend WithEvents txtCal50V As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents mAOUT_2 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents percent_out_2 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents _50V_signal As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other controls here, this is a ToolStripButton, so it lives on a ToolStrip rather
    ''' than in a panel and raises its events as a ToolStripItem.
    ''' </summary>
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton

#End Region

    ''' <summary>
    ''' Boolean fields start as False, so each of these flags is off until other code sets it.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String

    ''' <summary>
    ''' These Integers start at zero, and the Strings below start as Nothing rather than as empty
    ''' strings.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String

    Private my_units As String
    Private input_units As String

    ''' <summary>
    ''' Public so other code can read or set it. As a Byte, it can hold only 0 to 255.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean

    Private CON As USB_FTDI.CONFIG_DATA 'Connection data variable
    Private CallingForm As Object  'Non specific object so it can be any form


    ''' <summary>
    ''' mlabel has no size here, so it is Nothing until an array is assigned. ConnectedTodevice is a
    ''' separate Boolean declared on the same line.
    ''' </summary>
    Private mlabel() As Label, ConnectedTodevice As Boolean
    'lablel is an array of labels so that you can access them in a For Loop
    Private min_signal_value, max_signal_value, display_range, signal_range As Decimal
    Private signal_min_profile, signal_max_profile As Decimal
    Private profile_min, profile_max As Decimal
    Private in_min, in_max, max_process, min_process As Decimal
    ''' <summary>
    ''' Dim at class level declares private fields, the same as Private would. These strings start
    ''' as Nothing.
    ''' </summary>
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8 As String
    Dim Data_9, Data_10 As String
    ' Declare variables for Printing:
    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As System.Drawing.Font
    Private writeicon, readicon, recordicon As Boolean
    Private sync As Boolean

End Class
