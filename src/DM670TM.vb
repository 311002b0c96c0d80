' Holds the Windows Forms controls and form-level state fields of the DM670TM window, with no
' executable code of its own. The control references are Friend WithEvents, so any method in the
' class can attach to their events with a Handles clause, and other code in the same assembly can
' reach them. The plain Dim fields are private to the class. Only PresentTab and setup are Public.
' Nothing here assigns a value, so each Boolean starts False, each numeric field starts at 0, and
' each String or array starts as Nothing until some other member of the class sets it.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports System.Management
Imports System.IO.File
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The class is marked DesignerGenerated, so the Windows Forms designer rewrites these
    ''' declarations whenever the form is edited, and hand edits here can be overwritten. Every
    ''' other part of DM670TM must sit in namespace SysaRex, or it becomes a separate class.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves every
    ''' Handles-bound handler to the new instance and detaches it from the old one, so replace
    ''' controls by assignment rather than by adding them beside the field.
    ''' </summary>
    Friend WithEvents ResetLatchedRelays As System.Windows.Forms.Button
    Friend WithEvents RLYB As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents RLYA As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ClearLogData As System.Windows.Forms.Button
    Friend WithEvents PanelAvgLog As System.Windows.Forms.Panel
    Friend WithEvents Label87 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped between Minimum and Maximum. A count of readings
    ''' taken from it needs an explicit conversion to an integer type, and a fractional value there
    ''' is rounded by that conversion rather than by the control.
    ''' </summary>
    Friend WithEvents NoAvgReadings As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing when no entry is chosen, so
    ''' reading the update rate must handle that case before indexing or converting.
    ''' </summary>
    Friend WithEvents cboAvgLogUpdateRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TripAlert As System.Windows.Forms.CheckBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents PanelPreset As System.Windows.Forms.Panel
    Friend WithEvents PresetSensorF As System.Windows.Forms.NumericUpDown
    Friend WithEvents presetSensorC As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True. A long
    ''' Tick handler therefore blocks the form, and ticks do not overlap one another.
    ''' </summary>
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons check exclusively only against siblings in the same parent container, so these
    ''' three act as one choice only if they are added to the same panel.
    ''' </summary>
    Friend WithEvents Relay_button_off As System.Windows.Forms.RadioButton
    Friend WithEvents Relay_on_timestamp As System.Windows.Forms.RadioButton
    Friend WithEvents Relay_button As System.Windows.Forms.RadioButton
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents max_buttons_off As System.Windows.Forms.RadioButton
    Friend WithEvents MaxMinAvgDate As System.Windows.Forms.RadioButton
    Friend WithEvents MaxMin As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ReadDate As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ReadTime As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents AdvancedMessage As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents AdvancedModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxMsgA0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange5 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange4 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Range controls 5 to 7 are declared here out of numeric order. Their Value, like every
    ''' NumericUpDown's, is a Decimal bounded by Minimum and Maximum, so a value outside those
    ''' bounds set from code throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NumericUpDownRange7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxSensorError As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber0 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber10 As System.Windows.Forms.Label
    Friend WithEvents LabelMessageHeader As System.Windows.Forms.Label
    Friend WithEvents LabelNumber11 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber9 As System.Windows.Forms.Label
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
    Friend WithEvents ComboBoxrelaymessage_off_B As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxrelaymessage_on_B As System.Windows.Forms.ComboBox
    Friend WithEvents lblRelayBMessage As System.Windows.Forms.Label
    Friend WithEvents LabelNumber12 As System.Windows.Forms.Label
    Friend WithEvents labelMessage12Off As System.Windows.Forms.Label
    Friend WithEvents labelMessage12On As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SetPassKeyButton As System.Windows.Forms.Button
    Friend WithEvents ReadID As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPassword4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents SetTagContactButton As System.Windows.Forms.Button
    Friend WithEvents ReadTagButton As System.Windows.Forms.Button
    Friend WithEvents Tag_No As System.Windows.Forms.TextBox
    Friend WithEvents Contact As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ReadSetup As System.Windows.Forms.Button
    Friend WithEvents LabelMaximumDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelMinDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents clrMaxMin As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mVSignal As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonConDiagram As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SetmV As System.Windows.Forms.Button
    Friend WithEvents Set_RTD As System.Windows.Forms.Button
    Friend WithEvents cbo_I_phone As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeLow_F As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeHigh_F As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' These seven range controls carry an _F suffix and are separate instances from the unsuffixed
    ''' range controls. Any pairing between the two sets has to be kept by code that copies values
    ''' between them.
    ''' </summary>
    Friend WithEvents NumericUpDownRange7_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange4_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange3_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange2_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange1_F As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelRlyKeyDia As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRly2Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDia As System.Windows.Forms.PictureBox
    Friend WithEvents LabelRly2Dia As System.Windows.Forms.Label
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSensorHigh As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSensorLow As System.Windows.Forms.RadioButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' BackgroundWorker runs DoWork on a thread-pool thread, so that handler must not touch any
    ''' control declared here. ProgressChanged and RunWorkerCompleted are raised back on the
    ''' synchronization context that called RunWorkerAsync, normally the UI thread. Calling
    ''' RunWorkerAsync again while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PictureBoxRlyKeyDiaLatched As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link area is clicked. Its Text alone does nothing
    ''' when clicked, so any navigation must happen in a handler.
    ''' </summary>
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level Dim fields are Private. This flag and ConnectedTodevice are two separate
    ''' Booleans, so code that changes one does not change the other.
    ''' </summary>
    Dim connection As Boolean
    ''' <summary>
    ''' Decimal fields start at 0, so a minimum and maximum pair both read 0 until assigned. A span
    ''' computed as max minus min is then 0 and divides by zero if used as a divisor.
    ''' </summary>
    Dim display_min As Decimal
    Dim display_max As Decimal
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    ''' <summary>
    ''' Strings start as Nothing rather than an empty string, so test these names with
    ''' String.IsNullOrEmpty before building a path from them.
    ''' </summary>
    Dim my_filename As String
    Dim filename As String
    ''' <summary>
    ''' Byte holds only 0 to 255. Under VB's default overflow checking, storing 256 or a negative
    ''' value throws OverflowException instead of wrapping.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Dim display_temperature As Boolean
    ''' <summary>
    ''' Typed as Object, so any form or value can be stored here, and using its members needs a cast
    ''' or late binding at run time.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' An array declared without bounds is Nothing until ReDim or assignment gives it storage.
    ''' Indexing or taking Length before then throws NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' in_min and in_max start at 0 like display_min and display_max. Each pair is independent, so
    ''' mapping one range onto the other needs both pairs set first.
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim Mode As String
    Dim input_units As String
    ''' <summary>
    ''' Integer counters start at 0 and, with overflow checking on, throw OverflowException past
    ''' 2,147,483,647 instead of wrapping.
    ''' </summary>
    Dim last_log As Integer
    Dim chart_log_No As Integer
    Dim sensor_rangeText As String
    ''' <summary>
    ''' Byte, like PresentTab, so values above 255 cannot be stored and throw OverflowException
    ''' under checked conversion.
    ''' </summary>
    Dim process_mode As Byte
    ''' <summary>
    ''' These icon flags all start False until some member of the class sets them, and nothing in
    ''' this declaration ties them to one another.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean
    ''' <summary>
    ''' Starts as Nothing. Concatenating it with &amp; treats Nothing as an empty string, but
    ''' calling a String method on it first throws NullReferenceException.
    ''' </summary>
    Dim statusTxt As String
End Class
