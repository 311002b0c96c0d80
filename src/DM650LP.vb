' Declares the state of a Windows Forms window: its controls are held as WithEvents fields, so any
' method with a matching Handles clause is bound to their events when the field is assigned. The
' controls fall into groups: a tool strip of buttons, tab pages with numeric, combo and check
' inputs, a calibration panel, a table of per-range rows, and labels that show live readings.
' Beside the controls sit private fields for connection and edit flags, file names, numeric ranges
' and display formatting. Two public fields, PresentTab and setup, are the only state here that
' other classes can reach directly.
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An in-memory DataSet owned by the form. WithEvents lets handlers subscribe to its events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ElectricalSignal As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update controls
    ''' without marshalling calls. It fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Tool strip that holds the write, read, file, working-copy, calibration and help items
    ''' declared next. The separators only divide the items visually.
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
    Friend WithEvents mA_In As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripLabel shows text but cannot take focus.
    ''' </summary>
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Panel for the calibration controls declared below it: the exit, two calibration-point
    ''' buttons, factory reset, read-calibration and the 20 mA entry box.
    ''' </summary>
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Four more UI-thread timers. Like Timer1, each raises Tick only while it is enabled, so
    ''' several can run independently of each other.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents Display_PV As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SyncClock As System.Windows.Forms.Button
    Friend WithEvents Relay As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Maths_corrected_mA As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage belongs to TabControl1, declared further down. Controls placed on it are shown
    ''' only while that page is selected.
    ''' </summary>
    Friend WithEvents RelaySelect As System.Windows.Forms.TabPage
    Friend WithEvents Panelrelay As System.Windows.Forms.Panel
    Friend WithEvents Relay_title As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents lblOut1ProcessUnits As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    ''' <summary>
    ''' Four NumericUpDown inputs. Each Value is a Decimal that the control keeps between its
    ''' Minimum and Maximum, so code that reads them gets an in-range number.
    ''' </summary>
    Friend WithEvents SetPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboRelay_Action As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayOptions As System.Windows.Forms.TabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TripAlert As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons in the same container exclude each other, so at most one of these two is
    ''' checked at a time.
    ''' </summary>
    Friend WithEvents BarGraph_Log_Vol As System.Windows.Forms.RadioButton
    Friend WithEvents BarGraph_mA As System.Windows.Forms.RadioButton
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PanelFixedIcon As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TemperatureIcon As System.Windows.Forms.ComboBox
    Friend WithEvents PanelNullDigits As System.Windows.Forms.Panel
    Friend WithEvents SetX_Y As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PV_Units As System.Windows.Forms.TextBox
    ''' <summary>
    ''' High and low limits entered as Decimal values. Each one is clamped to its own Minimum and
    ''' Maximum, but nothing in these declarations makes the low value stay below the high value.
    ''' </summary>
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DisplayRange As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboDecimalPlaces As System.Windows.Forms.ComboBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' Decimal input paired with the PresetInput check box that follows.
    ''' </summary>
    Friend WithEvents Preset_mA_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboMaths1 As System.Windows.Forms.ComboBox
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    ''' <summary>
    ''' Numeric input for the segment count shown in PanelSegments.
    ''' </summary>
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid that presents tabular rows. Its rows come from whatever source is assigned to it, such
    ''' as a table in DataSet1.
    ''' </summary>
    Friend WithEvents DataGridProfile As System.Windows.Forms.DataGridView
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
    ''' Four separate numeric inputs, one for each position of the pass key that SetPassKeyButton
    ''' acts on.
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
    ''' <summary>
    ''' Free-text boxes. A TextBox gives back an empty string rather than Nothing when it is left
    ''' blank.
    ''' </summary>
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
    ''' <summary>
    ''' Controls for message texts. TextBoxmessage0 through TextBoxmessage6 and the fixed-purpose
    ''' boxes are each paired with a LabelNumber label for their index.
    ''' </summary>
    Friend WithEvents AlertMessageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MessageLoopLoss As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDisplayMsgNumCurrentLoop As System.Windows.Forms.Label
    Friend WithEvents LabelNumber12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPV_units_message As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSignalError As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMsgNotDisplayed As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber0 As System.Windows.Forms.Label
    Friend WithEvents LabelMessageHeader As System.Windows.Forms.Label
    Friend WithEvents LabelNumberHeader As System.Windows.Forms.Label
    Friend WithEvents TextBoxDateTimeNow As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSensorError As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber10 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber9 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber8 As System.Windows.Forms.Label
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
    Friend WithEvents AdvancedModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Table layout that arranges the per-range rows. There are eight rows, indexed 0 to 7, each
    ''' with an lblRange label, a CheckBoxAlert box, a ComboBoxMsgA and a ComboBoxMsgB. There are
    ''' only seven NumericUpDownRange inputs (1 to 7) and seven LabelCopyRange labels (0 to 6).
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
    ''' Range boundary inputs. Each value is clamped to the control's own Minimum and Maximum, and
    ''' nothing here forces them into ascending order.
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
    Friend WithEvents ButtonConDiagram As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents LabelRlyKeyDia As System.Windows.Forms.Label
    ''' <summary>
    ''' Picture boxes for the relay diagram and its key, shown next to LabelRly1Dia and
    ''' LabelRlyKeyDia.
    ''' </summary>
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDia As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The two combo boxes hold the message choices for the relay's off state and on state.
    ''' </summary>
    Friend WithEvents ComboBoxrelaymessage_off_A As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxrelaymessage_on_A As System.Windows.Forms.ComboBox
    Friend WithEvents labelMessage11Off As System.Windows.Forms.Label
    Friend WithEvents labelMessage11On As System.Windows.Forms.Label
    Friend WithEvents lblRelayMessage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNullDigits As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkLabels raise LinkClicked rather than only Click, and a handler must open any target
    ''' itself.
    ''' </summary>
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    ''' <summary>
    ''' Latitude and longitude are entered as text, so any numeric value has to be parsed from these
    ''' strings.
    ''' </summary>
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. Booleans start as False, Strings as
    ''' Nothing and Decimals as 0 until code assigns them.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    ''' <summary>
    ''' Public Byte, so it holds only 0 to 255. Assigning a value outside that range throws an
    ''' OverflowException.
    ''' </summary>
    Public PresentTab As Byte
    ''' <summary>
    ''' Public flag that other classes can read and set directly.
    ''' </summary>
    Public setup As Boolean
    Dim display_temperature As Boolean
    ''' <summary>
    ''' Typed as Object, so any member call on it is late-bound and resolved only at run time.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' Array of labels that stays Nothing until it is assigned or ReDim'd. Indexing it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label

    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' Input range limits held as Decimal, which stores base-10 values exactly. For example, 4.1
    ''' stays exactly 4.1 rather than becoming a nearby binary fraction.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim Mode As String
    Dim input_units As String

    ''' <summary>
    ''' Integer counters. They start at 0 until code sets them.
    ''' </summary>
    Dim last_log As Integer
    Dim chart_log_No As Integer
    Dim sensor_rangeText As String
    ''' <summary>
    ''' Byte mode value, limited to 0 to 255 like PresentTab.
    ''' </summary>
    Dim process_mode As Byte
    ''' <summary>
    ''' Process-value and display limits, all Decimal and all 0 until assigned. With no ordering
    ''' enforced between them, a low limit can equal or exceed its high limit.
    ''' </summary>
    Dim PV_low As Decimal
    Dim PV_high As Decimal
    Dim display_min As Decimal
    Dim display_max As Decimal
    Dim max_display_value As Decimal
    Dim min_display_value As Decimal
    Dim display_default As Decimal

    ''' <summary>
    ''' Format string held for number display, Nothing until assigned. Passing Nothing to ToString
    ''' gives the general format.
    ''' </summary>
    Dim display_format_string As String
    ''' <summary>
    ''' Flags for the write, read, record and sync states. Each starts False.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

#Region " TextBox Value "
    ''' <summary>
    ''' Integer holding a count of decimal places, 0 until it is set.
    ''' </summary>
    Dim intTempDecPlace As Integer
#End Region


End Class
