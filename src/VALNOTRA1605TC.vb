Imports System.IO
Imports System
Imports DotNetUpdater

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1605TC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched. Until then every
    ''' WithEvents field is Nothing, and assigning each one is what attaches its Handles event
    ''' procedures.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its window handle and controls even if disposing
        ' the component container throws.
        Try
            ' The disposing flag is False when called from the finalizer, where other managed
            ' objects may already be gone. Components is Nothing when the designer created no
            ' container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CboButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ConnectionWizardButton As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents ColdJunction As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label

#Region "Global Variables"

    ''' <summary>
    ''' All Boolean flags in this region start as False until code sets them.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String           'selected device  (save file) filename
    Dim filename As String              ' selected device filename (load file)
    ''' <summary>
    ''' Declared without an initializer, so this holds 0, not 1, until code assigns it.
    ''' </summary>
    Dim logTimer As Integer             'data log timer DEfault value 1
    ''' <summary>
    ''' Also 0 until assigned. A rate of 0 seconds must be set before it is used.
    ''' </summary>
    Dim logRate As Integer              'Log Rate in seconds (default value 1)

    Dim my_time As String
    Dim my_date As String
    Dim my_units As String

    'the module that is connected
    Public PresentTab As Byte
    Public setup As Boolean

    Private CON As USB_FTDI.CONFIG_DATA  ' This is the configuration data.

    ''' <summary>
    ''' Typed as Object, so every member used on it is resolved at run time. A missing member fails
    ''' only when that line executes.
    ''' </summary>
    Private CallingForm As Object

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is created or ReDim'd. Indexing it
    ''' before then throws.
    ''' </summary>
    Dim mlabel() As Label

#End Region

#Region "signals to process"

    '4-20mA, 0-10VDC, 0-5VDC, Pulse, Frequency, 42-250nM
    'Voltage values up to +- 20 VDC
    'Current values up to +- 30mA.
    Dim ConnectedTodevice As Boolean         'flag indicates if there is a connection

    ''' <summary>
    ''' Decimal fields start at 0, so minimum and maximum are equal until both are set. Their
    ''' difference is zero in that state.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal           'Scaled Value
    Dim min_process As Decimal           'Scaled Value

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Code that calls members on them
    ''' before assignment throws.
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
    Private mftPrintFont As Font

#End Region

    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

End Class
