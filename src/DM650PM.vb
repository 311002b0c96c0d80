' Declares a Windows Forms window, DM650PM, as the fields it works with: every child control sits
' in a Friend WithEvents field, and a block of private and public fields holds connection flags,
' file names, display and log settings, and values grouped under an EEPROM record layout heading.
' The class is Partial and inherits Form, so every declaration of DM650PM shares these fields as
' one class. Because the control fields are WithEvents, handlers bound with Handles clauses follow
' whatever instance is currently stored in each field. No field here is initialised, so every
' Boolean starts False, every numeric field 0, and every String, array and object reference
' Nothing until code assigns it.
Imports System.IO
Imports System.Threading
Imports DotNetUpdater
Imports System.Management
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly read or replace these controls. Assigning a
    ''' new instance to a WithEvents field detaches the Handles-bound handlers from the old object
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PressureCount As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop, so their handlers
    ''' can touch controls without Invoke. A long-running handler blocks the window and delays the
    ''' ticks of the other timers.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Pressure As System.Windows.Forms.Label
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
    Friend WithEvents TX_Cal As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Display_PV As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SyncClock As System.Windows.Forms.Button
    Friend WithEvents RelaySelect As System.Windows.Forms.TabPage
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped between the control's Minimum and Maximum. That
    ''' matches the Decimal type of the limit and scale fields further down, so assigning between
    ''' them needs no floating-point conversion.
    ''' </summary>
    Friend WithEvents LowBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboRelay_Action As System.Windows.Forms.ComboBox
    Friend WithEvents Panelrelay As System.Windows.Forms.Panel
    Friend WithEvents Relay_title As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Relay As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ClearLogData As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxAlert1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRange6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange6 As System.Windows.Forms.Label
    Friend WithEvents LabelMsgBHeader As System.Windows.Forms.Label
    Friend WithEvents LabelMsgAHeader As System.Windows.Forms.Label
    Friend WithEvents LabelAlertHeader As System.Windows.Forms.Label
    Friend WithEvents LabelRangeHeader As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents ButtonConDiagram As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents LabelRlyKeyDia As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDia As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Display_Temp As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonDownloadConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBoxNullDigits As System.Windows.Forms.ComboBox
    Friend WithEvents pnlDisplayOptions As System.Windows.Forms.Panel
    Friend WithEvents UpdateRate As System.Windows.Forms.ComboBox
    Friend WithEvents displayVariable As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents pnlLatLong As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Panel_area As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four area inputs are separate controls, each holding its own Decimal value. Nothing in
    ''' these declarations ties them together, so keeping them consistent is left to whatever
    ''' handles their events.
    ''' </summary>
    Friend WithEvents sq_in As System.Windows.Forms.NumericUpDown
    Friend WithEvents sq_m As System.Windows.Forms.NumericUpDown
    Friend WithEvents sq_cm As System.Windows.Forms.NumericUpDown
    Friend WithEvents sq_mm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents PanelPresetPressure As System.Windows.Forms.Panel
    Friend WithEvents ButtonSetPreset As System.Windows.Forms.Button
    Friend WithEvents PresetValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Export_Correction As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Import_Correction As System.Windows.Forms.Button
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

    ' Variables used throughout the class/form
    ' private scope is limited to the class
    ' public scope allows use in other classes

    Private connection As Boolean   'True = on line
    ''' <summary>
    ''' Like connection, this flag starts False, so the form begins offline, not in preview and not
    ''' edited until code sets them.
    ''' </summary>
    Private preview As Boolean      'if the form is in preview mode.  It will indicate to the unit if it is connected
    Private edit As Boolean 'Form has shown PVGW or TBD
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' my_filename and filename are distinct Strings that both start as Nothing, so code reading
    ''' either before a load or save must allow for Nothing.
    ''' </summary>
    Private my_filename As String
    Private filename As String      'final file that is loaded
    ''' <summary>
    ''' As a Byte this holds 0 to 255. A TabControl's SelectedIndex is an Integer that is -1 when no
    ''' tab is selected, and converting -1 to Byte with CByte raises OverflowException.
    ''' </summary>
    Public PresentTab As Byte     'Currently selected tab on form
    ''' <summary>
    ''' Being Public, this flag can be read or set directly by other classes, and it starts False.
    ''' </summary>
    Public setup As Boolean     'indicates the point at which the unit is being set up and reading status messages are not needed.
    Private display_temperature As Boolean 'display temperature rather than pressure
    ''' <summary>
    ''' Declared As Object, so members of the stored form are reachable only through a cast or late
    ''' binding, and it is Nothing until assigned.
    ''' </summary>
    Private CallingForm As Object

    ' Following variables are used for log information   
    Private mlabel As Label() 'warnings settings on the ala
    ''' <summary>
    ''' This flag is separate from connection. Both start False, and nothing in these declarations
    ''' keeps them in step.
    ''' </summary>
    Private ConnectedTodevice As Boolean    'if we are connected to a device 
    Private input_units As String    'units readings come from the device
    Private Mode As String
    ''' <summary>
    ''' Both Integer counters hold 0 until assigned.
    ''' </summary>
    Private last_log As Integer    'variable for storing the total number of log readings
    Private chart_log_No As Integer        'log number to display

    '===============================================
    'RECORD LAYOUT FOR THE EEPROM
    '===============================================
    'setup
    Private sensor_rangeText As String
    ''' <summary>
    ''' As a Byte, process_mode holds 0 to 255, and converting a larger or negative value with CByte
    ''' raises OverflowException. The same range applies to the other Byte fields in this layout.
    ''' </summary>
    Private process_mode As Byte
    ''' <summary>
    ''' Decimal stores base-ten values exactly to 28 or 29 significant digits, so a limit such as
    ''' 0.1 has no binary rounding. Every limit starts at 0, so each low and high pair is equal
    ''' until assigned. For example, PV_high minus PV_low is then 0, and dividing a Decimal by that
    ''' span raises DivideByZeroException.
    ''' </summary>
    Private PV_low As Decimal
    Private PV_high As Decimal
    Private TX_min_BAR As Decimal
    Private TX_max_BAR As Decimal
    Private TX_min_BAR_five_percent As Decimal
    Private TX_max_BAR_five_percent As Decimal
    Private scale_min_BAR As Decimal
    Private scale_max_BAR As Decimal
    Private scale_min_PV As Decimal
    Private scale_max_PV As Decimal
    Private profile_min_PV As Decimal
    Private profile_max_PV As Decimal
    Private profile_out_min As Decimal
    Private profile_out_max As Decimal
    ''' <summary>
    ''' Each unit code is a Byte kept beside its own String. Nothing here keeps a code and its
    ''' string in step, so changing one without the other leaves them disagreeing.
    ''' </summary>
    Private pressure_units As Byte
    Private temperature_units As Byte
    Private pressure_units_string As String
    Private temperature_units_string As String

    ''' <summary>
    ''' These two model fields have different widths, so copying an Integer model above 255 into
    ''' TX_model overflows.
    ''' </summary>
    Private TX_model_int As Integer
    Private TX_model As Byte
    ''' <summary>
    ''' The calibration day, month and year are three separate bytes, each 0 to 255, rather than a
    ''' Date, so no calendar check applies to them as stored.
    ''' </summary>
    Private TX_cal_day As Byte
    Private TX_cal_month As Byte
    Private TX_cal_year As Byte
    Private TX_Title As String   'Name of the range programmed into the probe
    '===============================================
    '===============================================

    Private max_display_value As Decimal
    Private min_display_value As Decimal
    Private display_default As Decimal
    Private ram_area As Decimal
    Private force_scale_factor As Decimal
    Private display_format_string As String
    Private valid_device_connected As Boolean
    ''' <summary>
    ''' This one declaration creates three independent Boolean fields, each starting False.
    ''' </summary>
    Private writeicon, readicon, recordicon As Boolean
    Private sync As Boolean
End Class
