' Declares the controls hosted by one part of a partial Windows Forms form, plus the fields that
' hold its working state. No methods appear here. Every part of a Partial class compiles into a
' single type, so code in the other parts reads and writes these members directly. The
' DesignerGenerated attribute ties the class to the Windows Forms designer, which writes control
' declarations like these when the form's layout changes.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly. WithEvents lets methods
    ''' in any part of the class attach to the control's events with a Handles clause. Assigning a
    ''' different control to one of these fields moves those handlers to the new instance and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents lblto_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value on a NumericUpDown outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException. Any code that pushes computed values into these spinners must
    ''' therefore clamp them first.
    ''' </summary>
    Friend WithEvents ProcessOut2DegCLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFOut_2 As System.Windows.Forms.Label
    Friend WithEvents ProcessOut2degChigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProcessOut2degFhigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProcessOut2degFlow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCOut_2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two menu items declared after this button become its drop-down entries only when they
    ''' are added to its DropDownItems. Each one raises its own Click event.
    ''' </summary>
    Friend WithEvents DropDownMenuFile As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SaveDeviceToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteFileToDeviceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetSelected As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PanelCalibration As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txt100RCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_100R As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt0mVCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt500RCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt200mVCal_1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_0mV As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_300R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_200mV As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txt100RCal_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_100R_2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt0mVCalData_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt500RCalData_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt200mVCalData_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_0mV_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_300R_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_200mV_2 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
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
    Friend WithEvents ButtonCalmV_In As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents ButtonPressSet10VoutCH2 As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ButtonPresSet20mAOutCh2 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPress2mAOutCH2 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_19_5mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mA_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonCalResistanceIn As System.Windows.Forms.Button
    ''' <summary>
    ''' ToolStripButton raises Click like an ordinary Button, but it lives on a ToolStrip rather
    ''' than in the form's Controls collection.
    ''' </summary>
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ElecSignal_1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Elec_Signal_2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSW_100 As System.Windows.Forms.TextBox
    Friend WithEvents Button_SW100 As System.Windows.Forms.Button
    Friend WithEvents txt_SW_0 As System.Windows.Forms.TextBox
    Friend WithEvents Button_SW_0 As System.Windows.Forms.Button
    Friend WithEvents txtSW2_100 As System.Windows.Forms.TextBox
    Friend WithEvents txtSW2_0 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSW2_100 As System.Windows.Forms.Button
    Friend WithEvents ButtonSW2_0 As System.Windows.Forms.Button
    Friend WithEvents ButtonCalSW As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents CH1InputData As System.Windows.Forms.Panel
    Friend WithEvents CH2InputData As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents TempOut_2 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TempIn_2 As System.Windows.Forms.Label
    Friend WithEvents lblProcessID2 As System.Windows.Forms.Label
    Friend WithEvents CJ_2 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents SignalOut_2 As System.Windows.Forms.Label
    Friend WithEvents PerOut_2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LoadCalFromHex As System.Windows.Forms.Button
    Friend WithEvents saveCalToHex As System.Windows.Forms.Button
    Friend WithEvents ModelCode As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both serial-number spinners expose Value as Decimal. Code reading them must convert
    ''' explicitly when it needs an integer.
    ''' </summary>
    Friend WithEvents SerialNumberVar As System.Windows.Forms.NumericUpDown
    Friend WithEvents SerialNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblModelCode As System.Windows.Forms.Label
    Friend WithEvents HardwareVersion As System.Windows.Forms.Label
    Friend WithEvents ReadInfo As System.Windows.Forms.Button
    Friend WithEvents SetCalDate As System.Windows.Forms.Button
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    Friend WithEvents lblCalDate As System.Windows.Forms.Label
    Friend WithEvents lblSoftwareNumber As System.Windows.Forms.Label
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents SoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents lblInfofall_1 As System.Windows.Forms.Label
    Friend WithEvents Damp_Fall_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfoRise_1 As System.Windows.Forms.Label
    Friend WithEvents Damp_Rise_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfofall_2 As System.Windows.Forms.Label
    Friend WithEvents Damp_Fall_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfoRise_2 As System.Windows.Forms.Label
    Friend WithEvents Damp_rise_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfoDamp_1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoDamp_2 As System.Windows.Forms.Label
    Friend WithEvents PanelSensorFail_1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons with AutoCheck left on uncheck the other RadioButtons that share their parent
    ''' container. Which buttons act as one group therefore depends on the container each one is
    ''' added to.
    ''' </summary>
    Friend WithEvents RadioButtonFailLow_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFailHigh_1 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelSensorFail_2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonFailLow_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFailHigh_2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_setpoint_preset_info_1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_setpoint_preset_info_2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblDevicePowered As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Same grouping rule as the sensor-fail buttons: these two are mutually exclusive only if they
    ''' share a parent container.
    ''' </summary>
    Friend WithEvents RadButtIn2RTD As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtIn2TC As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonCal10mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset10mAOut As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_10mA_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10mA_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset10mAOut_2 As System.Windows.Forms.Button
    Friend WithEvents User_default As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread and only after Start is called or
    ''' Enabled is set. Tick handlers can touch controls directly, but a slow handler freezes the
    ''' form while it runs.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Dim at class level declares a Private field. Like the other class-level fields, these two
    ''' are shared by every part of the class and start as False.
    ''' </summary>
    Dim USB_Busy As Boolean
    Dim Active_operation As Boolean
    ''' <summary>
    ''' A Byte holds only 0 to 255 and starts at 0. Being Public, it can also be written from
    ''' outside the form through any reference to it.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean

    ''' <summary>
    ''' These three limits are Public Bytes, so each can never exceed 255. Any count stored in them
    ''' has to fit that range.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Declared As Object, so member calls on it are late-bound and resolved only at run time. A
    ''' member the assigned object lacks fails with MissingMemberException instead of a compile
    ''' error.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' Const values are fixed at compile time and cannot be assigned at run time. These two hex
    ''' literals are stored as Long.
    ''' </summary>
    Private Const VendorID As Long = &H2047
    Private Const ProductID As Long = &H88F
    ''' <summary>
    ''' Declared without a size, the array is Nothing until an array is assigned or ReDim runs.
    ''' Indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' Decimal keeps base-ten values exact, so limits such as 0.1 do not drift through binary
    ''' rounding. All four start at 0, so each min and max pair is equal until assigned.
    ''' </summary>
    Dim inmin1 As Decimal
    Dim inmax1 As Decimal
    Dim inmin2 As Decimal
    Dim inmax2 As Decimal
    ''' <summary>
    ''' These process range limits also start at 0, so each low and high pair is equal until code
    ''' sets it.
    ''' </summary>
    Dim ProcessLowRange1 As Decimal
    Dim ProcessHighRange1 As Decimal
    Dim ProcessLowRange2 As Decimal
    Dim ProcessHighRange2 As Decimal
    ''' <summary>
    ''' String fields start as Nothing rather than holding text. Calling an instance method such as
    ''' Trim on one before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim input_units1 As String
    Dim input_units2 As String
    ''' <summary>
    ''' The ten numbered strings share that default of Nothing. Each must be assigned before
    ''' instance methods are called on it.
    ''' </summary>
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
    ''' Like the other Decimal fields, these two start at 0 and are visible only inside this class.
    ''' </summary>
    Dim max_maths As Decimal
    Dim min_maths As Decimal
    ''' <summary>
    ''' Integer fields default to 0, so any meaning the rest of the class gives to 0 applies until a
    ''' value is stored.
    ''' </summary>
    Dim input_type_1 As Integer
    Dim input_type_2 As Integer
    ''' <summary>
    ''' Both Bytes start at 0 and cannot hold values above 255.
    ''' </summary>
    Dim preset As Byte
    Dim read_switch As Byte
    ''' <summary>
    ''' These five flags all start as False. As Private fields, they can be changed only by code
    ''' inside this class.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim nopower As Boolean
    Dim reseticon As Boolean
End Class
