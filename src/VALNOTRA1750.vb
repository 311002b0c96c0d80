' Declares the designer half of a Windows Form for calibrating and inspecting a two-channel USB
' device: the controls it uses, the USB vendor and product ID constants, and the shared flags and
' range values. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base Form. The other members of the
' partial class read and write the fields declared here, so they all share one set of connection
' and busy state.
#Region "Imports"
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Timers
Imports System.Reflection
Imports Microsoft.Win32.SafeHandles
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports SysaRex.USBHID_Support


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1750
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses elsewhere in the class can bind
    ''' to its events. Each field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents ButtonCal10VIn_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50mAIn_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mAIn_2 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_10_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset10_0VOut As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset20mAOut As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset0_5mAOut As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents ButtonPressSet10VoutCH2 As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ButtonPresSet20mAOutCh2 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPress0_5mAOutCH2 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_19_5mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mA_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCalVoltageIn As System.Windows.Forms.Button
    Friend WithEvents ButtonCalCurrentIn As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents PanelCalibration As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents lblIn1Signal As System.Windows.Forms.Label
    Friend WithEvents TxtCalData_10mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset10mAOut As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset10mAOut2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal10mA_2 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData10mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents saveCalToHex As System.Windows.Forms.Button
    Friend WithEvents LoadCalFromHex As System.Windows.Forms.Button
    Friend WithEvents ModelCode As System.Windows.Forms.Panel
    Friend WithEvents SoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents ReadInfo As System.Windows.Forms.Button
    Friend WithEvents SetCalDate As System.Windows.Forms.Button
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    Friend WithEvents lblCalDate As System.Windows.Forms.Label
    Friend WithEvents lblSoftwareNumber As System.Windows.Forms.Label
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents lblModelCode As System.Windows.Forms.Label
    Friend WithEvents HardwareVersion As System.Windows.Forms.Label
    Friend WithEvents SerialNumberVar As System.Windows.Forms.NumericUpDown
    Friend WithEvents SerialNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblInfo_Output_2_range As System.Windows.Forms.Label
    ''' <summary>
    ''' The timer type is written out in full because the Imports bring in System.Threading and
    ''' System.Timers, which both define a Timer. The short name would be ambiguous. Ticks from a
    ''' Forms timer arrive on the UI thread.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

#Region " Module level constants "

    'A constant to hold the vendor ID
    Const VendorID As Long = &H2047
    'A constant to hold the product ID
    Const ProductID As Long = &H866


    'a boolean used to check if we are already getting data
    Dim USB_Busy As Boolean

    ''' <summary>
    ''' Like the other Boolean fields here, this starts as False.
    ''' </summary>
    Dim Active_operation As Boolean

    ''' <summary>
    ''' Typed As Object, so any member access on it is late-bound and is only checked at run time.
    ''' </summary>
    Dim CallingForm As Object

    ''' <summary>
    ''' Declared with no bounds, the array is Nothing until it is assigned or ReDim'd. Indexing it
    ''' before then throws.
    ''' </summary>
    Dim mlabel() As Label


    ''' <summary>
    ''' Starts as False, so the form treats the device as not connected until other code sets this
    ''' field.
    ''' </summary>
    Dim ConnectedTodevice As Boolean

#End Region

#Region " Module level variables "


    ''' <summary>
    ''' In VB.NET the trailing As Decimal applies to every name in the list, so all eight range
    ''' limits are Decimal and start at 0.
    ''' </summary>
    Private inmin1, inmax1, inmin2, inmax2, outmin1, outmax1, outmin2, outmax2 As Decimal
    ' Channel numbers passed to read_data, and the input low/high indices in outAnaValue.
    Private Const CHANNEL_1 As Byte = 1, CHANNEL_2 As Byte = 2
    ''' <summary>
    ''' These are fixed at 0 and 1 so the two ends of a range always land in the same slots.
    ''' </summary>
    Private Const LOW As Integer = 0, HIGH As Integer = 1
    ''' <summary>
    ''' All ten are String because of the single trailing As clause, and each starts as Nothing.
    ''' </summary>
    Dim Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X As String

    ''' <summary>
    ''' Holds the unit text for channel 1's output range. It is Nothing until assigned.
    ''' </summary>
    Dim output_1_range_units As String

    ''' <summary>
    ''' Holds the unit text for channel 2's output range, matching the channel 1 field above.
    ''' </summary>
    Dim output_2_range_units As String

    ''' <summary>
    ''' These three flags start as False.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean

    ''' <summary>
    ''' Plain Boolean with no synchronization of its own. It defaults to False.
    ''' </summary>
    Dim sync As Boolean

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. InitializeComponent must
    ''' run before any control field is touched, because those fields are Nothing until then.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose runs even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone. The null check covers a container that was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets the base Form release its own handle and child controls
            ' the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
