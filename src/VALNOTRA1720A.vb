' Windows Forms designer partial of the VALNOTRA1720A form: it builds the controls, releases them
' on dispose, and declares the form-wide state. The constructor runs InitializeComponent, which
' creates the controls declared here. Dispose frees the designer's component container before
' handing off to the base form. Many controls come in pairs suffixed 1 and 2, such as CH1Data and
' CH2Data, segments1 and segments2, and Damp_Fall_1 and Damp_Fall_2. The fields at the end hold
' buffers, limits, units and flags that the form's other members share.
Imports System.IO
Imports System.Runtime.InteropServices
Imports DotNetUpdater
Imports System.ComponentModel
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent creates it, so no
    ''' code may touch a control before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws, so
        ' the form's own handle and resources are still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. components can also be Nothing if nothing was placed in
            ' the container, and the IsNot Nothing check guards against that.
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
    ''' Declaring these WithEvents lets event handlers bind to the controls with Handles clauses.
    ''' Replacing a control instance moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents segments2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents segments1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDampRise_1 As System.Windows.Forms.Label
    Friend WithEvents lblfall_1 As System.Windows.Forms.Label
    Friend WithEvents Damp_Fall_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblfall_2 As System.Windows.Forms.Label
    Friend WithEvents Damp_Fall_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDampRise_2 As System.Windows.Forms.Label
    Friend WithEvents Damp_rise_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbTo_range_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Setpoint_preset_info_1 As System.Windows.Forms.Label
    Friend WithEvents PanelSensorFail_1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonFailLow_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFailHigh_1 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelSensorFail_2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonFailLow_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFailHigh_2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblToSigOut_2 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblrange2 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblsensorfail_1 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Setpoint_preset_info_2 As System.Windows.Forms.Label
    Friend WithEvents lblsensorfail_2 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The paired controls are independent instances, so a layout or behaviour change to one side
    ''' of a pair must be repeated on its partner to keep the two consistent.
    ''' </summary>
    Friend WithEvents CH1Data As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents profile_in_1 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents panelmA1 As System.Windows.Forms.Panel
    Friend WithEvents SignalOut_1 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents CH2Data As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents profile_in_2 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lblProcessID2 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SignalOut_2 As System.Windows.Forms.Label
    Friend WithEvents Profile_out_1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Profile_out_2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCH1_CJ As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblCH2_CJ As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblsource1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CboCH1OutputSource As System.Windows.Forms.ComboBox
    Friend WithEvents LbTo_range_2 As System.Windows.Forms.Label
    Friend WithEvents lblsource2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CboCH2OutputSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PV_Out_1 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents PV_Out_2 As System.Windows.Forms.Label
    Friend WithEvents LabeldampingInfo_1 As System.Windows.Forms.Label
    Friend WithEvents LabeldampingInfo_2 As System.Windows.Forms.Label
    Friend WithEvents User_default As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridChannel2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and can update
    ''' controls directly. A slow Tick handler blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SelectedPreset As System.Windows.Forms.PictureBox
    Friend WithEvents lblDevicePowered As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

#Region "Global variables for the class VALNOTRA1720A"
    ''' <summary>
    ''' In VB the array bound is the upper index, so this allocates 8193 bytes with indices 0
    ''' through 8192. Every byte starts at zero.
    ''' </summary>
    Private preset_buffer(8192) As Byte
    ''' <summary>
    ''' These Boolean fields start False. Because all Tick handlers run on the UI thread, reads and
    ''' writes of them from those handlers do not overlap.
    ''' </summary>
    Private USB_Busy As Boolean
    Private Active_operation As Boolean
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Private CallingForm As Object
    ''' <summary>
    ''' Declared As Long, so comparing these constants with narrower integer values widens the other
    ''' operand and loses nothing.
    ''' </summary>
    Const VendorID As Long = &H2047
    Const ProductID As Long = &H88F
    ''' <summary>
    ''' The array reference is Nothing until it is assigned, so indexing it first raises a
    ''' NullReferenceException.
    ''' </summary>
    Private mlabel As Label()
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Dim at class level makes these Private. Decimal fields start at zero, so an unset minimum
    ''' and maximum give the range 0 to 0.
    ''' </summary>
    Dim inmin1 As Decimal             'min limit for input
    Dim inmax1 As Decimal             'max limit for input
    Dim inmin2 As Decimal             'min limit for input
    Dim inmax2 As Decimal             'max limit for input
    ''' <summary>
    ''' These also default to zero until assigned, so any range computed from them before that is
    ''' empty.
    ''' </summary>
    Dim ProcessLowRange1 As Decimal
    Dim ProcessHighRange1 As Decimal
    Dim ProcessLowRange2 As Decimal
    Dim ProcessHighRange2 As Decimal
    ''' <summary>
    ''' String fields default to Nothing rather than an empty string, so calling a method on one
    ''' before it is assigned throws.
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
    ''' The bound 3 gives four elements, Limit(0) through Limit(3), each starting at zero.
    ''' </summary>
    Dim Limit(3) As Decimal
    Dim max_maths As Decimal
    Dim min_maths As Decimal
    Dim input_type_1 As Integer
    Dim input_type_2 As Integer
    Dim profile_in_units1 As String
    Dim profile_in_units2 As String
    ''' <summary>
    ''' Byte fields range from 0 to 255. Adding past 255 raises an OverflowException unless integer
    ''' overflow checks are turned off.
    ''' </summary>
    Dim preset As Byte
    Dim read_switch As Byte
    Dim sensor_units_1 As String
    Dim sensor_units_2 As String
    ''' <summary>
    ''' The bound 7 gives eight Image slots, pb(0) through pb(7). Each is Nothing until assigned,
    ''' and assigning Nothing to a PictureBox.Image shows no picture.
    ''' </summary>
    Dim pb(7) As Image
    ''' <summary>
    ''' These flags start False, so nothing they control is active until code sets them.
    ''' </summary>
    Private syncicon As Boolean
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private nopower As Boolean
    Private reseticon As Boolean

#End Region

End Class
