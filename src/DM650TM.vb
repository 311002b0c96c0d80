' Declares the controls and form-level state of DM650TM, a designer-generated partial class that
' inherits Form. Every control field is Friend WithEvents, so handlers written with a Handles
' clause attach to whatever instance the field holds, and other code in the same assembly can
' reach the controls by name. The Variables region keeps flags, value ranges, file names and mode
' values that the form's methods share. No field has an initialiser, so each one starts at its
' type's default (False, 0 or Nothing) until code assigns it.
Imports System.Threading
Imports System.Windows.Forms
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to any WithEvents field here moves its Handles-clause handlers from
    ''' the old control to the new one, and assigning Nothing detaches them. A control replaced at
    ''' run time therefore keeps its events wired without AddHandler.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Sensor, Display, Trip, Help, Temperature and Calibration are control fields, so inside this
    ''' class those bare names resolve to the controls first. A type or module member with the same
    ''' name has to be written with its qualifier.
    ''' </summary>
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum. Typed input is clamped to
    ''' that range, while assigning an out-of-range Value from code throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents updSensorOffsetDegF As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOffset As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning Value from code raises ValueChanged just as user entry does, unless the new value
    ''' equals the current one. A handler that sets another NumericUpDown here therefore runs that
    ''' box's handler in turn.
    ''' </summary>
    Friend WithEvents updSensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents butSensorTC As System.Windows.Forms.Button
    Friend WithEvents butSensorRTD As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is chosen. Setting SelectedIndex or SelectedItem from code
    ''' also raises SelectedIndexChanged, so handlers run for code assignments as well as for user
    ''' choices.
    ''' </summary>
    Friend WithEvents cboTCSelection As System.Windows.Forms.ComboBox
    Friend WithEvents cboRTDSelection As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSensorTitle As System.Windows.Forms.Label
    Friend WithEvents Display As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck each other automatically. Checking one
    ''' from code raises CheckedChanged on it and on the one it unchecks, so one switch produces two
    ''' events that a handler can tell apart only by reading Checked.
    ''' </summary>
    Friend WithEvents rbDisplayUnitF As System.Windows.Forms.RadioButton
    Friend WithEvents rbDisplayUnitC As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label3_focus As System.Windows.Forms.Label
    Friend WithEvents updDisplaySetpointC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSetpointDegC As System.Windows.Forms.Label
    Friend WithEvents updDisplaySetpointF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSetpointDegF As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged also fires when code assigns Checked. With ThreeState enabled, an
    ''' Indeterminate CheckState still reports Checked as True.
    ''' </summary>
    Friend WithEvents chkBatteryAlert As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelayAlert As System.Windows.Forms.CheckBox
    Friend WithEvents Trip As System.Windows.Forms.TabPage
    Friend WithEvents PanelrelayA As System.Windows.Forms.Panel
    Friend WithEvents txtRelayTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents cboRelayFunctionSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblRely1Fah As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    ''' <summary>
    ''' Relay A's SetPoint, LowBand, HighBand and DeadBand names are each declared twice, once plain
    ''' and once with an _F suffix, which gives eight NumericUpDown fields for four names.
    ''' </summary>
    Friend WithEvents LowBand_A_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRely1Cel As System.Windows.Forms.Label
    Friend WithEvents DeadBand_A_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents HighBand_A_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents SetPoint_A_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPoint_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBand_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBand_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBand_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled or Visible on a Panel applies to every control it contains, so a panel can
    ''' show, hide or lock its whole group at once without touching each child.
    ''' </summary>
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal50mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal200mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0R_GAIN8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCal499R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal100R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal249R As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents butClearLogData As System.Windows.Forms.Button
    Friend WithEvents RLYA As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Deg_F As System.Windows.Forms.Label
    Friend WithEvents butSyncClock As System.Windows.Forms.Button
    Friend WithEvents Deg_C As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CJ As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Temperature As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripButton and the other strip items are components, not controls. They sit in the
    ''' owning strip's Items collection rather than in Controls, have no window handle of their own,
    ''' and have their Click raised through the ToolStrip.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop. Tick handlers can
    ''' therefore touch controls directly, ticks from these five timers never run in parallel, and a
    ''' slow handler delays every other tick and user event. Each timer starts disabled, and its
    ''' Interval is in milliseconds.
    ''' </summary>
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A DataSet holds its tables in memory only. Its contents reach a file or the device only when
    ''' code copies them there.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents PanelPreset As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each box of this pair keeps its own Minimum and Maximum, so a value one box accepts can be
    ''' out of range for the other, and assigning it there throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents updPresetSensorF As System.Windows.Forms.NumericUpDown
    Friend WithEvents updPresetSensorC As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms controls may be touched only from the thread that created them. Text written
    ''' to labels such as ReadDate and ReadTime from any other thread has to go through Invoke.
    ''' </summary>
    Friend WithEvents ReadDate As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ReadTime As System.Windows.Forms.Label
    Friend WithEvents butConnectionDiagram As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxMsgDisplay As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTimeDateNow As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMsgAmb As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSensorError As System.Windows.Forms.TextBox
    Friend WithEvents AlertMessageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelNumber0 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber10 As System.Windows.Forms.Label
    Friend WithEvents LabelMessageHeader As System.Windows.Forms.Label
    ''' <summary>
    ''' Relay A has separate on and off message combo boxes. SelectedIndex is -1 until a choice is
    ''' made, so code that uses it as an index has to handle -1.
    ''' </summary>
    Friend WithEvents ComboBoxrelaymessage_off_A As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxrelaymessage_on_A As System.Windows.Forms.ComboBox
    Friend WithEvents labelMessage11Off As System.Windows.Forms.Label
    Friend WithEvents labelMessage11On As System.Windows.Forms.Label
    Friend WithEvents LabelNumber11 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber9 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBoxmessage0 to TextBoxmessage6 are seven separate fields, not an array. Code that walks
    ''' them by number has to name each one or build its own array of them.
    ''' </summary>
    Friend WithEvents TextBoxmessage6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber8 As System.Windows.Forms.Label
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
    Friend WithEvents LabelNumberHeader As System.Windows.Forms.Label
    Friend WithEvents lblRelayMessage As System.Windows.Forms.Label
    Friend WithEvents SensorPanel As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ReadSetup As System.Windows.Forms.Button
    Friend WithEvents LabelMaximumDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents clrMaxMin As System.Windows.Forms.Button
    Friend WithEvents LabelMinDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Contact As System.Windows.Forms.TextBox
    Friend WithEvents Tag_No As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDownPassword1 to NumericUpDownPassword4 are four separate fields, each holding a
    ''' Decimal Value within its own range. Code has to build any combined number from the four, and
    ''' CInt or CByte on a Value outside the target type's range throws OverflowException.
    ''' </summary>
    Friend WithEvents NumericUpDownPassword4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ReadTagButton As System.Windows.Forms.Button
    Friend WithEvents SetTagContactButton As System.Windows.Forms.Button
    Friend WithEvents ReadID As System.Windows.Forms.Button
    Friend WithEvents SetPassKeyButton As System.Windows.Forms.Button
    Friend WithEvents chkAdvancedMode As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Controls in a TableLayoutPanel sit in cells. GetControlFromPosition(column, row) returns the
    ''' control in a cell, or Nothing for an empty cell, which lets code reach a row's controls by
    ''' position instead of by field name.
    ''' </summary>
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxMsgA0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange5 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange4 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblRange, ComboBoxMsgA, ComboBoxMsgB and CheckBoxAlert fields run from 0 to 7, and
    ''' LabelCopyRange from 0 to 6. NumericUpDownRange and its _F twins exist only for 1 to 7, so
    ''' row 0 has no NumericUpDown and row 7 has no LabelCopyRange.
    ''' </summary>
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
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    ''' <summary>
    ''' These hold free text, so coordinates read from them need parsing. CDbl and Double.Parse use
    ''' the current culture's decimal separator, so "12.5" is read differently where that separator
    ''' is a comma.
    ''' </summary>
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox
    Friend WithEvents signal_read As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents mVSignal As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents OhmsSignal As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Set_RTD As System.Windows.Forms.Button
    Friend WithEvents SetmV As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSensorHigh As System.Windows.Forms.RadioButton
    Friend WithEvents rbSensorLow As System.Windows.Forms.RadioButton
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents LabelRlyKeyDia As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDia As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDownRange1_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange2_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange3_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange4_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange7_F As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Clicking a LinkLabel raises LinkClicked only; the LinkLabel opens nothing by itself.
    ''' </summary>
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The signal range boxes come in plain and _F pairs, like the relay A and range controls.
    ''' Being TextBoxes, they have no Minimum or Maximum and do no range checking of their own.
    ''' </summary>
    Friend WithEvents txtSignalRangeLow_F As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeHigh_F As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Resolution_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Resolution_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

#Region "Variables"
    ''' <summary>
    ''' connection and ConnectedTodevice are separate Booleans that both start False; setting one
    ''' does not change the other.
    ''' </summary>
    Dim connection As Boolean
    ''' <summary>
    ''' display_min and display_max are Decimal, the type of NumericUpDown Minimum, Maximum and
    ''' Value, so they assign without conversion. Setting Minimum above the current Maximum raises
    ''' Maximum to match and pulls Value up. For example, with Maximum 100 and Value 50, setting
    ''' Minimum to 150 leaves all three at 150.
    ''' </summary>
    Dim display_min As Decimal
    Dim display_max As Decimal
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean ''flag to indicate when the transmitter's offset has been entered
    Dim edit_sensor As Boolean ''flag to identify that the sensor has been edited.
    Dim my_filename As String ''not needed as a global variable
    Dim filename As String
    ''' <summary>
    ''' PresentTab is a Byte and holds 0 to 255. TabControl.SelectedIndex is -1 when no tab is
    ''' selected, and converting that -1 to Byte throws OverflowException.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean '' setup = false don not update display from buffer after scanning configuration, setup = true update display
    Private display_temperature As Boolean
    ''' <summary>
    ''' Because CallingForm is typed as Object, member calls on it are late bound. They compile only
    ''' with Option Strict Off, and a misspelt or absent member fails only at run time with
    ''' MissingMemberException.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' mlabel is Nothing until an array is assigned to it or ReDim creates one. Indexing it before
    ''' then throws NullReferenceException, and UBound on it throws as well.
    ''' </summary>
    Dim mlabel() As System.Windows.Forms.Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' in_min and in_max both start at 0, so until code assigns them, in_max - in_min is 0, and
    ''' dividing a Decimal by that throws DivideByZeroException.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    ''' <summary>
    ''' Mode and input_units are Nothing until set, so calling a String member such as Trim or
    ''' Length on them before then throws NullReferenceException.
    ''' </summary>
    Private Mode As String
    Private input_units As String

    '' show graphics in Waveview
    Private last_log As Integer ''used to store location in buffer of last log value
    ''' <summary>
    ''' chart_log_No is an Integer starting at 0, like last_log above it. Arithmetic past
    ''' 2,147,483,647 throws OverflowException unless integer overflow checks are turned off for the
    ''' project.
    ''' </summary>
    Private chart_log_No As Integer
    Private sensor_rangeText As String

    ''' <summary>
    ''' process_mode is a Byte, so CByte on a negative value or one above 255 throws
    ''' OverflowException.
    ''' </summary>
    Private process_mode As Byte
    Private writeicon As Boolean ''use as a flag to make write icon flash, was a bad name. Flag is true if the write icon needs to flash to indicate changes made to device configuration. Started as flash true but then removed the flashing.
    Private readicon As Boolean ''use as a flag to make read icon flash. The iconic buttons are used to actually do the functions that were first presented using text based menukeys
    Private recordicon As Boolean ''use as a flag or variable when saving and loading files. Active when icon pressed but inactive when menukey used
    ''' <summary>
    ''' None of the fields in this region has any locking. Event handlers and Forms timer ticks all
    ''' run on the UI thread, so they never reach these fields at the same moment.
    ''' </summary>
    Private sync As Boolean

    ''restricts data entered in setpoint textbox to numbers expressed as decimals

#End Region
End Class
