' Declares the controls and form-level state of a Windows Forms form, as one part of a
' designer-generated partial class. The control fields are Friend WithEvents, so event handlers in
' this class can bind to them with Handles clauses. The remaining Dim fields are private,
' per-instance state with no initializers, so every Boolean starts False, every numeric field
' starts at zero, and every String or array starts as Nothing. Importing System.Math lets members
' such as Round and Abs be called without qualification throughout the class.
Imports System.Threading
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach each control, and WithEvents means
    ''' reassigning one of these fields moves any Handles-bound event handlers to the new instance.
    ''' </summary>
    Friend WithEvents ClearLogData As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    ''' <summary>
    ''' NumericUpDown exposes its Value as Decimal, which matches the Decimal range and signal
    ''' fields declared below, so values can pass between them with no Double rounding.
    ''' </summary>
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblHighDisplayRangeLabel As System.Windows.Forms.Label
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLowDisplayRangeLabel As System.Windows.Forms.Label
    Friend WithEvents DataGridProfile As System.Windows.Forms.DataGridView
    Friend WithEvents PV_Units As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PresetValue As System.Windows.Forms.Panel
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Preset_signal_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboDecimalPlaces As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayRange As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SetX_Y As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DisplayOptions As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BarGraph_Log_Vol As System.Windows.Forms.RadioButton
    Friend WithEvents BarGraph_mA As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TemperatureIcon As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PanelFixedIcon As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents BatteryAlert As System.Windows.Forms.CheckBox
    Friend WithEvents TripAlert As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSignalSet As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents RadButtInmA As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtInVolts As System.Windows.Forms.RadioButton
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents MinSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents MaxSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Set_0_10_mA_cal As System.Windows.Forms.Button
    Friend WithEvents Set_10V_cal As System.Windows.Forms.Button
    Friend WithEvents txtCal50V As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_50V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_20V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_0mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_0V As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ReadDate As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ReadTime As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents SetPassKeyButton As System.Windows.Forms.Button
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents lblOut1ProcessUnits As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents PanelNullDigits As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents V_Signal As System.Windows.Forms.Label
    Friend WithEvents mA_Signal As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cboDisplayUpdate As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbo_I_phone As System.Windows.Forms.ComboBox
    Friend WithEvents lblRelayMessage As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents LabelRlyKeyDia As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDia As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxNullDigits As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel reports activation of its link text through the LinkClicked event rather than
    ''' through Click.
    ''' </summary>
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level declares a Private field, so these flags are visible only inside this
    ''' class and stay False until they are set.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    ''' <summary>
    ''' Unlike the Dim fields, this is Public, so code outside the form can read or set it. Byte
    ''' holds 0 to 255, so the stated tab range fits.
    ''' </summary>
    Public PresentTab As Byte  ' record tab number here.  0 to 5 where 5 is calibrator page
    ''' <summary>
    ''' Public for the same reason as PresentTab, and it is False when the form is created.
    ''' </summary>
    Public setup As Boolean 'flag to show waiting for read to finish

    Dim display_temperature As Boolean  ' flag to display temperature chart
    ''' <summary>
    ''' Because this is typed as Object, member calls made through it are late-bound. That compiles
    ''' only with Option Strict Off, and a missing member is reported only at run time.
    ''' </summary>
    Dim CallingForm As Object ' any object can be used here
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until it is assigned or ReDim'd, and
    ''' indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label   'Allows code use of MsgA and MsgB
    '    ' ----- Main variables used in calibration -----
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps base-10 values exact, so a value such as 0.1 is stored without the binary
    ''' rounding error a Double would introduce.
    ''' </summary>
    Dim in_max As Decimal
    Dim Mode As String

    Dim last_log As Integer


    Dim chart_log_No As Integer  ' record what log is at the start of the chart.

    Dim sensor_rangeText As String

    Dim process_mode As Byte
    ''' <summary>
    ''' This low and high pair both start at zero. Any span computed as PV_high minus PV_low is
    ''' therefore 0 until at least one of them is assigned, and a Decimal division by that span
    ''' would throw DivideByZeroException.
    ''' </summary>
    Dim PV_low As Decimal
    Dim PV_high As Decimal
    Dim display_min As Decimal  ' holds current value per tick
    Dim display_max As Decimal


    ''' <summary>
    ''' These fields have the same zero defaults as the pair above, so the same divide-by-zero rule
    ''' applies to any span taken between them before they are assigned.
    ''' </summary>
    Dim signal_min As Decimal
    Dim signal_max As Decimal
    Dim max_display_value As Decimal
    Dim min_display_value As Decimal

    Dim display_default As Decimal
    ''' <summary>
    ''' This format string starts as Nothing until it is assigned.
    ''' </summary>
    Dim display_format_string As String

    ''' <summary>
    ''' These are three independent flags, and each is False when the form is created.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean

    ''' <summary>
    ''' This flag starts False when the form is created.
    ''' </summary>
    Dim sync As Boolean

    ''' <summary>
    ''' Integer holds only whole numbers, unlike the Decimal fields above, so a fractional value
    ''' assigned here is rounded by Visual Basic's banker's rounding, for example 2.5 becomes 2.
    ''' </summary>
    Dim intTempDecPlace As Integer

End Class
