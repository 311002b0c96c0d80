' Declares part of a Windows Forms form class that is split across partial files. The controls sit
' in Friend WithEvents fields, so handlers elsewhere in the class that use Handles clauses can
' bind to their events. The other fields hold values that those handlers share. All parts of the
' partial class compile into one type, so every field declared here belongs to the same form
' instance. None of these fields has an initializer, so control fields stay Nothing until
' something assigns them, and value fields start at their type's default. The DesignerGenerated
' attribute marks the class as maintained by the Windows Forms designer.
Imports System.Threading
Imports System.ComponentModel
Imports System.Management
Imports System.Resources
Imports System.IO.Ports
Imports System.Convert
Imports DotNetUpdater
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A DataSet held in a form field lives as long as the form, so tables and rows added to it
    ''' stay until code clears them or the form is disposed.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Batch_count is typed as a Panel, so hiding or disabling it also hides or disables every
    ''' control placed inside it.
    ''' </summary>
    Friend WithEvents Batch_count As System.Windows.Forms.Panel
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so its
    ''' handler can update controls directly without Invoke; a slow handler freezes the form and
    ''' delays the next Tick.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' ToolStrip buttons and separators are ToolStripItems, not Controls, so code reaches them
    ''' through the strip's Items collection rather than the form's Controls collection.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents elec_signal As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer2 through Timer5 are separate Forms timers on the same UI thread, so their Tick
    ''' handlers run one at a time rather than in parallel with each other or with control events.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents Display_Rate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SyncClock As System.Windows.Forms.Button
    Friend WithEvents Relay As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents RelaySelect As System.Windows.Forms.TabPage
    Friend WithEvents Panelrelay As System.Windows.Forms.Panel
    Friend WithEvents Relay_title As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents lblOut1ProcessUnits As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    ''' <summary>
    ''' Each NumericUpDown Value is a Decimal limited to that control's Minimum and Maximum;
    ''' assigning a value outside that range throws ArgumentOutOfRangeException, so a value meant
    ''' for SetPoint, LowBand, HighBand or DeadBand must be in range or clamped first.
    ''' </summary>
    Friend WithEvents SetPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBand As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' SelectedIndex is -1 while no item is selected, so code that uses cboRelay_Action's index
    ''' must handle that case before using it.
    ''' </summary>
    Friend WithEvents cboRelay_Action As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayOptions As System.Windows.Forms.TabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents BatteryAlert As System.Windows.Forms.CheckBox
    Friend WithEvents TripAlert As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons switch each other off only among siblings in the same container, so
    ''' BarGraph_Log_Vol and BarGraph_mA act as one choice only if they share a parent.
    ''' </summary>
    Friend WithEvents BarGraph_Log_Vol As System.Windows.Forms.RadioButton
    Friend WithEvents BarGraph_mA As System.Windows.Forms.RadioButton
    Friend WithEvents Rate As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A TabPage shows in TabControl1 only while it is in the TabPages collection; removing it from
    ''' that collection hides the page without disposing its controls.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ReadDate As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ReadTime As System.Windows.Forms.Label
    Friend WithEvents ClearLogData As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents SetPassKeyButton As System.Windows.Forms.Button
    Friend WithEvents ReadID As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each password digit's Value is a Decimal, so turning it into an integer needs a conversion
    ''' such as ToByte, which can be called unqualified because System.Convert is imported; ToByte
    ''' rounds half to even (2.5 gives 2, 3.5 gives 4) and throws OverflowException outside 0 to
    ''' 255.
    ''' </summary>
    Friend WithEvents NumericUpDownPassword4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents SetTagContactButton As System.Windows.Forms.Button
    Friend WithEvents ReadTagButton As System.Windows.Forms.Button
    Friend WithEvents Tag_No As System.Windows.Forms.TextBox
    Friend WithEvents Contact As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents ReadSetup As System.Windows.Forms.Button
    Friend WithEvents LabelMaximumDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents clrMaxMin As System.Windows.Forms.Button
    Friend WithEvents LabelMinDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents AlertMessageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber0 As System.Windows.Forms.Label
    Friend WithEvents LabelMessageHeader As System.Windows.Forms.Label
    Friend WithEvents LabelNumberHeader As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSensorError As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber10 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber11 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxrelaymessage_off_A As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxrelaymessage_on_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber1 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage0 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TableLayoutPanel places each child in a cell, so the control in a given row and column can
    ''' be found with GetControlFromPosition instead of by name.
    ''' </summary>
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' ComboBoxMsgA0 to A7, ComboBoxMsgB0 to B7 and CheckBoxAlert0 to 7 are separate fields, not
    ''' arrays, so code that loops over the eight rows must first gather them into its own array or
    ''' list.
    ''' </summary>
    Friend WithEvents ComboBoxMsgA0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange5 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange4 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRange7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRange7 As System.Windows.Forms.Label
    Friend WithEvents lblRange5 As System.Windows.Forms.Label
    Friend WithEvents lblRange4 As System.Windows.Forms.Label
    Friend WithEvents lblRange3 As System.Windows.Forms.Label
    Friend WithEvents lblRange2 As System.Windows.Forms.Label
    Friend WithEvents lblRange0 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgA7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAlert7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRange6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange6 As System.Windows.Forms.Label
    Friend WithEvents LabelMsgBHeader As System.Windows.Forms.Label
    Friend WithEvents LabelMsgAHeader As System.Windows.Forms.Label
    Friend WithEvents LabelAlertHeader As System.Windows.Forms.Label
    Friend WithEvents LabelRangeHeader As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Totalise As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TotalUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MaxSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' When these two radio buttons share a container, checking one in code raises CheckedChanged
    ''' twice: once on the button turning on and once on the button turning off.
    ''' </summary>
    Friend WithEvents RadButtInmA As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtInVolts As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code sets it, so a handler on
    ''' PresetInput also runs while values are loaded programmatically.
    ''' </summary>
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents PresetValue As System.Windows.Forms.Panel
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' The range rule applies here too: a Preset_signal_value outside Minimum to Maximum throws on
    ''' assignment.
    ''' </summary>
    Friend WithEvents Preset_signal_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents V_Signal As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents mA_Signal As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents RawSignal As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ButtonCal_0V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_0mA As System.Windows.Forms.Button
    Friend WithEvents Set_10V_cal As System.Windows.Forms.Button
    Friend WithEvents txtCal50V As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_50V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_20V As System.Windows.Forms.Button
    Friend WithEvents Set_0_10_mA_cal As System.Windows.Forms.Button
    Friend WithEvents txtCal50mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal50mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim declares Private fields, and one As clause after a comma-separated list
    ''' gives every name that type, so all five of these are Boolean and start False.
    ''' </summary>
    Dim connection, preview, edit, offset, edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    ''' <summary>
    ''' PresentTab and setup are Public, so any code holding a reference to the form can read or
    ''' change them; PresentTab is a Byte and holds only 0 to 255.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Dim display_temperature As Boolean
    ''' <summary>
    ''' CallingForm is typed Object, so any member call through it is late-bound: it compiles only
    ''' with Option Strict Off and throws MissingMemberException at run time if the object has no
    ''' such member.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' mlabel() is an array variable with no bounds, so it is Nothing until ReDim or an assignment
    ''' gives it elements; indexing it before that throws NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' These Decimals start at 0 and have the same type as NumericUpDown.Value, so values can move
    ''' between them and the spinners without conversion.
    ''' </summary>
    Dim signal_min, signal_max, in_min, in_max As Decimal
    Dim Mode As String
    Dim input_units As String
    ''' <summary>
    ''' Both counters are Integers that start at 0, so they read as 0 until something assigns them.
    ''' </summary>
    Dim last_log As Integer
    Dim chart_log_No As Integer
    Dim sensor_rangeText As String
    ''' <summary>
    ''' process_mode is a Byte, so it holds 0 to 255 and starts at 0.
    ''' </summary>
    Dim process_mode As Byte
    Dim PV_low, PV_high, display_min, display_max As Decimal
    Dim max_total_display_value, min_total_display_value As Decimal
    ''' <summary>
    ''' Private at class level gives the same access as Dim, so these fields differ from the Dim
    ''' fields above only in spelling.
    ''' </summary>
    Private max_display_value, min_display_value As Decimal
    Private display_default As Decimal
    Private total_display_default As Decimal
    ''' <summary>
    ''' display_format_string starts as Nothing; Decimal.ToString with a Nothing format falls back
    ''' to the general "G" format.
    ''' </summary>
    Private display_format_string As String
    ''' <summary>
    ''' The icon flags and sync are Boolean and start False until they are assigned.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean
End Class
