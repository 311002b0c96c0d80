Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Design
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports DotNetUpdater
Imports System.Management

#Region "VALNOTRA1750_M Form code"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does and any earlier access would throw.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws,
        ' so the form's window handle is still released.
        Try
            ' When disposing is False the call comes from the finaliser, so other managed objects
            ' must not be touched and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblCh1DampingDescription As System.Windows.Forms.Label
    Friend WithEvents lblCh2DampingDescription As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCh1ProcessOut As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblCh2ProcessOut As System.Windows.Forms.Label
    Friend WithEvents PresetInCh1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetInPresetCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents PresetInCh2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetInPresetCh2 As System.Windows.Forms.CheckBox
    Friend WithEvents ValueLoadComCH1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ValueLoadComCH2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoadCompCH1 As System.Windows.Forms.Label
    Friend WithEvents lblLoadCompCH2 As System.Windows.Forms.Label
    Friend WithEvents PanelSampleRate As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CboResolution As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These timers tick on the UI thread as well, so their handlers never run at the same time as
    ''' one another or as control events.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    '*******************
    'USB_BUSY FLAG
    '*******************
    Dim USB_Busy As Boolean
    Dim Active_operation As Boolean
    ''' <summary>
    ''' Byte holds only 0 to 255, and assigning a larger value raises an overflow exception.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Typed as Object, so member calls through it are late bound and a missing member shows up
    ''' only at run time.
    ''' </summary>
    Dim CallingForm As Object
#Region "Pro Lab API"

#Region "Changeable Parameters"
    '************
    ' ProductID described in windows device Proporities/Device Information/Device Instance Path
    ' Vendor are listed in the .inf file
    ' both values are in the same order
    ' Vid PID strings for this device. Change for your device,
    ' change in both device properties and the .inf file
    '************
    Const VendorID As Long = &H2047    ' Set this to your device VID value found in the .inf file
    ''' <summary>
    ''' USB vendor and product IDs are 16-bit values, so both constants must stay within &amp;H0 to
    ''' &amp;HFFFF even though they are declared as Long.
    ''' </summary>
    Const ProductID As Long = &H866  ' enter the product ID (PID)used on your device
#End Region
#End Region
    '****************************************************
    '   Variables used for printing on form Load
    ' *************************************************
    Dim mlabel() As Label
    ' ************************************************
    'Variables to use throghout the program
    '**********************************************
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal matches NumericUpDown.Value, so range values move between these fields and the
    ''' controls without floating-point rounding.
    ''' </summary>
    Dim inmin1 As Decimal
    Dim inmax1 As Decimal
    Dim inmin2 As Decimal
    Dim inmax2 As Decimal
    Dim ProcessLowRange1 As Decimal
    Dim ProcessHighRange1 As Decimal
    Dim ProcessLowRange2 As Decimal
    Dim ProcessHighRange2 As Decimal
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string until they are assigned.
    ''' </summary>
    Dim input_units1 As String
    Dim input_units2 As String
    Dim Data_1X As String
    Dim Data_2X As String
    Dim Data_3X As String
    Dim Data_4X As String
    Dim Data_5X As String
    Dim Data_6X As String
    Dim Data_7X As String
    Dim Data_8X As String
    Dim Data_9X As String
    Dim Data_10X As String
    ''' <summary>
    ''' In Visual Basic the bound is the upper index, so this array has four elements, Limit(0) to
    ''' Limit(3).
    ''' </summary>
    Dim Limit(3) As Decimal
    Dim max_maths As Decimal
    Dim min_maths As Decimal
    ''' <summary>
    ''' These flags start as False when the form is created.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

End Class
#End Region
