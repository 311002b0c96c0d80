' Declares one partial part of a Windows Forms form class: the fields for its controls and the
' state the rest of the class works with. The control fields are Friend WithEvents, so any part of
' the class can attach handlers to them with Handles clauses. Each control field stays Nothing
' until something creates and assigns it. The later fields hold plain values (flags, strings,
' Decimal bounds and Byte limits) that last as long as the form instance and are shared by all of
' its methods. Option Explicit On means every variable used in this part must be declared first.
Option Explicit On
Imports System.ComponentModel
Imports System.Data
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared as the IContainer interface, so it can hold any IComponent. Until it is assigned it
    ''' is Nothing, so any code that uses it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Like every Boolean field here it starts as False, and it stays False until code in the class
    ''' sets it.
    ''' </summary>
    Private dont_do_anything As Boolean
    ''' <summary>
    ''' WithEvents lets a method in any partial part of the class handle this label's events through
    ''' a Handles clause. Assigning a new Label to the field moves those handlers to the new object,
    ''' and the old object loses them.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports its choice through SelectedIndex, which is -1 when nothing is selected.
    ''' Code that reads the choice as an index must allow for that case.
    ''' </summary>
    Friend WithEvents SampleTime_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents sampletime_B As System.Windows.Forms.ComboBox
    Friend WithEvents lblsensorbmode As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal and must stay between Minimum and Maximum. Setting a value
    ''' outside that range in code throws ArgumentOutOfRangeException. Typing an out-of-range value
    ''' in the box instead pulls it back to the nearest limit.
    ''' </summary>
    Friend WithEvents CutHigh_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents cutlow_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensorbcuthigh As System.Windows.Forms.Label
    Friend WithEvents lblsensorbcutlow As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents RateUnits_A As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents PanelFunction As System.Windows.Forms.Panel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents RateFunction As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents RelayActions As System.Windows.Forms.ComboBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents LabelSetpoint As System.Windows.Forms.Label
    Friend WithEvents LabelRelaySource As System.Windows.Forms.Label
    Friend WithEvents RelaySource As System.Windows.Forms.ComboBox
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents ranelReset As System.Windows.Forms.Panel
    ''' <summary>
    ''' The Click handler of a Button, attached through WithEvents, runs on the UI thread. Long work
    ''' in that handler freezes the form until it returns.
    ''' </summary>
    Friend WithEvents ResetAllTotals As System.Windows.Forms.Button
    Friend WithEvents ResetTotalB As System.Windows.Forms.Button
    Friend WithEvents ResetTotalA As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents OutSignal As System.Windows.Forms.Label
    Friend WithEvents PanelFunctions As System.Windows.Forms.Panel
    Friend WithEvents RateFunction_Data As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents PanelChBLiveData As System.Windows.Forms.Panel
    Friend WithEvents Frequency_B As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents total_B As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents rate_B As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PanelChALiveData As System.Windows.Forms.Panel
    Friend WithEvents Frequency_A As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents rate_A As System.Windows.Forms.Label
    Friend WithEvents total_A As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents TotalFunction_Data As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TotalFunction As System.Windows.Forms.ComboBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents TotalFunctionData As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents lblRelayUnits1 As System.Windows.Forms.Label
    Friend WithEvents PanelPulseAction As System.Windows.Forms.Panel
    Friend WithEvents PanelTripAction As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents PulseDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelPulse As System.Windows.Forms.Label
    Friend WithEvents RelayHyst As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHyst As System.Windows.Forms.Label
    Friend WithEvents BatchReset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelayUnits2 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents lblchbunits1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panelbatchcounter As System.Windows.Forms.Panel
    Friend WithEvents ResetRelay As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents cboSelectInputType As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PanelControl As System.Windows.Forms.Panel
    ''' <summary>
    ''' A CheckBox raises CheckedChanged whether the user clicks it or code sets Checked. A handler
    ''' that must react only to the user needs some other way to tell the two cases apart.
    ''' </summary>
    Friend WithEvents rstRelay As System.Windows.Forms.CheckBox
    Friend WithEvents rstBatch As System.Windows.Forms.CheckBox
    Friend WithEvents RstTotalA As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ControlActiveAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TotalReset_A_count_down As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents totalreset_B_count_down As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents CountActions As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons that share a parent container clear each other. If these two sit in the same
    ''' container, checking CountHalted_A unchecks CountHalted_B, and each change raises
    ''' CheckedChanged.
    ''' </summary>
    Friend WithEvents CountHalted_A As System.Windows.Forms.RadioButton
    Friend WithEvents CountHalted_B As System.Windows.Forms.RadioButton
    Friend WithEvents SetPresetA As System.Windows.Forms.CheckBox
    Friend WithEvents PresetA As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetB As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPresetB As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ToolStripButton is a component, not a Control, so it lives inside a ToolStrip and not in a
    ''' Controls collection. WithEvents still lets its Click event be handled here.
    ''' </summary>
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents KfactorA As System.Windows.Forms.NumericUpDown
    Friend WithEvents KfactorB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Use_K_factor_A As System.Windows.Forms.CheckBox
    Friend WithEvents Low_labelA As System.Windows.Forms.Label
    Friend WithEvents Low_labelB As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUserLin_A As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_User_Lin_A As System.Windows.Forms.Panel
    ''' <summary>
    ''' DataGridView cell values are Object and can be Nothing or DBNull for empty cells. Code that
    ''' converts them to numbers has to handle those values.
    ''' </summary>
    Friend WithEvents DataGridChannel1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Like the other NumericUpDown fields, its Value is Decimal. Using it as a count or index
    ''' needs a conversion, and Integer conversion in VB rounds half to even, so 2.5 becomes 2.
    ''' </summary>
    Friend WithEvents NoCorrectionPoints As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsegments1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ButtonPreset10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_0_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents turbineOperationalTime As System.Windows.Forms.Label
    Friend WithEvents PanelCalibration As System.Windows.Forms.Panel
    Friend WithEvents OperationalTime As System.Windows.Forms.Label
    Friend WithEvents Labeloptime As System.Windows.Forms.Label
    Friend WithEvents sensorBmaxFreq As System.Windows.Forms.Label
    Friend WithEvents SensorAMaxfreq As System.Windows.Forms.Label
    Friend WithEvents History As System.Windows.Forms.TabPage
    Friend WithEvents ButtonresetHistory As System.Windows.Forms.Button
    Friend WithEvents SoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents powerup As System.Windows.Forms.Label
    Friend WithEvents DeviceLabel As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel_no_total As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread only while Enabled is True. Its
    ''' Interval is in milliseconds and must be greater than zero, or setting it throws. Because
    ''' ticks run on the UI thread, a Tick handler can update controls directly, and a slow handler
    ''' delays other UI work.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    Private connection As Boolean
    ''' <summary>
    ''' The field has the Globals.FT_ERRORS enum type, so it starts at that enum's zero value until
    ''' it is assigned.
    ''' </summary>
    Private ret As Globals.FT_ERRORS
    Private outputUnits As String
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' This and the other String fields start as Nothing, not as empty strings. Calling an instance
    ''' method such as Length on one before it is assigned throws NullReferenceException. Len and
    ''' the VB string functions instead treat Nothing as empty.
    ''' </summary>
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' Integer fields start at 0. Arithmetic on them overflows past 2,147,483,647 and throws
    ''' OverflowException unless the project turns off integer overflow checks.
    ''' </summary>
    Private logTimer As Integer
    Private output_units As String
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' A Byte holds only 0 to 255. Assigning 256 from a wider type throws OverflowException, while
    ''' assigning an out-of-range constant is rejected at compile time.
    ''' </summary>
    Private Lin_Type As Byte
    ''' <summary>
    ''' These Public Byte fields can be read and written by any code that holds a reference to the
    ''' form, with the same 0 to 255 range. They start at 0 until something sets them.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Because it is typed As Object, using a member of it needs late binding (when Option Strict
    ''' is Off) or a cast to the real form type. A wrong member name then fails only at run time,
    ''' with MissingMemberException.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array starts as Nothing. Indexing it before it is created throws NullReferenceException.
    ''' Once created with ReDim mlabel(n) it has n + 1 slots, and each slot is Nothing until a Label
    ''' is put in it.
    ''' </summary>
    Private mlabel As System.Windows.Forms.Label()
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' These Decimal fields start at 0. Any code that divides by a span between them, such as
    ''' inmax1 - inmin1, gets DivideByZeroException while both are still 0 or equal.
    ''' </summary>
    Private inmin1 As Decimal
    Private inmax1 As Decimal
    Private outmin1 As Decimal
    Private outmax1 As Decimal
    Private input_units As String
    ''' <summary>
    ''' Using Decimal keeps base-10 values exact. For example, 0.1 + 0.2 is exactly 0.3 here, where
    ''' Double arithmetic would not be.
    ''' </summary>
    Private min_process As Decimal
    Private max_process As Decimal
    Private min_setpoint As Decimal
    Private max_setpoint As Decimal
    ''' <summary>
    ''' These ten String fields start as Nothing. They are private to the form, so only the class's
    ''' own methods can read or write them.
    ''' </summary>
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String
    ''' <summary>
    ''' These Boolean flags start as False and belong to each form instance. Two open instances of
    ''' the form each keep their own values.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

End Class
