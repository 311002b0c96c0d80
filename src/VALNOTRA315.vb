<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list: its timers stop with it.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses on this field. Assigning a different
    ''' control to the field moves those handlers to the new control and detaches them from the old
    ''' one.
    ''' </summary>
    Friend WithEvents Panel_USB_Connected_Data As System.Windows.Forms.Panel
    Friend WithEvents PanelLiveData As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblLoopOff As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the lbl prefix, this is a TextBox, not a Label. Code that sets it must use TextBox
    ''' members.
    ''' </summary>
    Friend WithEvents lblSensorWireError As System.Windows.Forms.TextBox
    Friend WithEvents lblLoopStatus As System.Windows.Forms.Label
    Friend WithEvents txtLoopAdcError As System.Windows.Forms.TextBox
    Friend WithEvents lblSensorB As System.Windows.Forms.Label
    Friend WithEvents lblSensorWireStatus As System.Windows.Forms.Label
    Friend WithEvents lblmVErrorInfomation As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents SensorB As System.Windows.Forms.TextBox
    Friend WithEvents SensorA As System.Windows.Forms.TextBox
    Friend WithEvents lblLoopOutput As System.Windows.Forms.Label
    Friend WithEvents lblProcessVariable As System.Windows.Forms.Label
    Friend WithEvents lblSensorA As System.Windows.Forms.Label
    Friend WithEvents lblLoopmA As System.Windows.Forms.Label
    Friend WithEvents mA_value As System.Windows.Forms.TextBox
    Friend WithEvents Percent_out_value As System.Windows.Forms.TextBox
    Friend WithEvents PV_value As System.Windows.Forms.TextBox
    Friend WithEvents ambient_value As System.Windows.Forms.TextBox
    Friend WithEvents ProfileIn As System.Windows.Forms.TextBox
    Friend WithEvents lblAmbient As System.Windows.Forms.Label
    Friend WithEvents lblPreProcess As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lblSetPoint As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value on any NumericUpDown outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException. Values read from a device must be clamped or checked before
    ''' assignment.
    ''' </summary>
    Friend WithEvents Setpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents butSenABurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenABurnHigh As System.Windows.Forms.Button
    Friend WithEvents SensorA_Fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel_sensor_b As System.Windows.Forms.Panel
    Friend WithEvents butSenBBurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenBBurnHigh As System.Windows.Forms.Button
    Friend WithEvents lblSenBFail As System.Windows.Forms.Label
    Friend WithEvents SensorB_fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSenBOffset As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorAFailLabel As System.Windows.Forms.Label
    Friend WithEvents lblSenAOffset As System.Windows.Forms.Label
    Friend WithEvents PanelSensorSelect As System.Windows.Forms.Panel
    Friend WithEvents ConnectionDiagramButton As System.Windows.Forms.Button
    Friend WithEvents CboSelectSensor As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_TC_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_TC_Type As System.Windows.Forms.CheckBox
    Friend WithEvents lblColdJunction As System.Windows.Forms.Label
    Friend WithEvents lblThermocoupleOptions As System.Windows.Forms.Label
    Friend WithEvents FixedCJ_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboTC As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonCJFixed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCJAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_Res_wires As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2Wire As System.Windows.Forms.RadioButton
    Friend WithEvents lblLeads As System.Windows.Forms.Label
    Friend WithEvents Panel_RTD_Ohms_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_RTD_Type As System.Windows.Forms.CheckBox
    Friend WithEvents lblResistanceOptions As System.Windows.Forms.Label
    Friend WithEvents cboRTD As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectRange As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the lbl prefix, this is a ListView. Its rows are ListViewItem objects such as itm.
    ''' </summary>
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents lblSelectSensor As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents lblTemperatureDiffScales As System.Windows.Forms.Label
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_out_Range As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ScalieProfileOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOff As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Profile_in_Range As System.Windows.Forms.Label
    Friend WithEvents lblInfoProcessUnits As System.Windows.Forms.Label
    Friend WithEvents LblInfoProcessRange As System.Windows.Forms.Label
    Friend WithEvents PanelScaling As System.Windows.Forms.Panel
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents lblPreProcess_1 As System.Windows.Forms.Label
    Friend WithEvents lblTwoPointScale As System.Windows.Forms.Label
    Friend WithEvents lblLowScalePoint As System.Windows.Forms.Label
    Friend WithEvents lblHighScalePoint As System.Windows.Forms.Label
    Friend WithEvents ProfileInHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileInLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblProfileInUnits As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents lblPVUnits As System.Windows.Forms.Label
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblProcessVariable_1 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblsensorrange_profile As System.Windows.Forms.Label
    Friend WithEvents CboPVUnits As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DataGridView with AllowUserToAddRows on keeps an extra new row at the end. Loops over Rows
    ''' may need to skip IsNewRow.
    ''' </summary>
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents Output As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_output As System.Windows.Forms.Panel
    Friend WithEvents Trim20mA As System.Windows.Forms.Button
    Friend WithEvents Start_20mA_Trim As System.Windows.Forms.Button
    Friend WithEvents HighTrimApplied As System.Windows.Forms.Label
    Friend WithEvents Trim4mA As System.Windows.Forms.Button
    Friend WithEvents LowTrimApplied As System.Windows.Forms.Label
    Friend WithEvents Panel_Loop_Range As System.Windows.Forms.Panel
    Friend WithEvents lblBurnoutValues As System.Windows.Forms.Label
    Friend WithEvents lblOutputCurrentLimits As System.Windows.Forms.Label
    Friend WithEvents MinLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLow As System.Windows.Forms.Label
    Friend WithEvents lblHigh As System.Windows.Forms.Label
    Friend WithEvents MaxLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents mATrimLbl2 As System.Windows.Forms.Label
    Friend WithEvents Start_4mA_Trim As System.Windows.Forms.Button
    Friend WithEvents Panel_Loop_Preset As System.Windows.Forms.Panel
    Friend WithEvents PresetOutputValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetOutputcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TrimOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents mATrimLbl1 As System.Windows.Forms.Label
    Friend WithEvents ResetTrim As System.Windows.Forms.Button
    Friend WithEvents lblDACTrim As System.Windows.Forms.Label
    Friend WithEvents TrimOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl4to20mASignal As System.Windows.Forms.Label
    Friend WithEvents lblLoopEnabled As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents lblRangeFor4to20mASpan As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDampingProfileOut As System.Windows.Forms.Label
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHigh20mA As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLow4mA As System.Windows.Forms.Label
    Friend WithEvents lblProfileOut As System.Windows.Forms.Label
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label
    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents TxtMaxPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtMinPV As System.Windows.Forms.TextBox
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the Lbl prefix, this is a TextBox and can be edited unless set ReadOnly.
    ''' </summary>
    Friend WithEvents LblCalDate As System.Windows.Forms.TextBox
    Friend WithEvents ButtonResetCalDate As System.Windows.Forms.Button
    Friend WithEvents ButtonResetOperationData As System.Windows.Forms.Button
    Friend WithEvents lblCalibration As System.Windows.Forms.Label
    Friend WithEvents txtCalBy As System.Windows.Forms.TextBox
    Friend WithEvents lblCalBy As System.Windows.Forms.Label
    Friend WithEvents txtCalCertNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCalCertNumber As System.Windows.Forms.Label
    Friend WithEvents lblCalDate_1 As System.Windows.Forms.Label
    Friend WithEvents lblHistoryUnits As System.Windows.Forms.Label
    Friend WithEvents lblMinPvValue As System.Windows.Forms.Label
    Friend WithEvents lblMaxPvValue As System.Windows.Forms.Label
    Friend WithEvents TxtOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents lblOperationFromCalibration As System.Windows.Forms.Label
    Friend WithEvents lblOperationTimeFromManufacture As System.Windows.Forms.Label
    Friend WithEvents lblOperationData As System.Windows.Forms.Label
    Friend WithEvents TxtTotalOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataLog As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents lblLogRate As System.Windows.Forms.Label
    ''' <summary>
    ''' The same new-row caution applies to this grid when reading logged rows back.
    ''' </summary>
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    Friend WithEvents HartInfo As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblConfigCounter As System.Windows.Forms.Label
    Friend WithEvents CfgChangeCount As System.Windows.Forms.Label
    Friend WithEvents TextBoxLongTag As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the cbo prefix, this is a NumericUpDown, not a ComboBox. Its Value is a Decimal and
    ''' must lie within Minimum and Maximum, or setting it throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents cboPollingAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents FinalAssyNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPollingAddress As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TextboxTag As System.Windows.Forms.TextBox
    Friend WithEvents lblFinalAssemblyNumber As System.Windows.Forms.Label
    Friend WithEvents lblLongTag As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTagNumber As System.Windows.Forms.Label
    Friend WithEvents TextboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    ''' <summary>
    ''' Day, month and year are three separate controls. Each checks only its own range, so a
    ''' combination such as day 31 with month 2 is not rejected by the controls themselves.
    ''' </summary>
    Friend WithEvents TagDateDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDateyear As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDatemonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTransmitterId As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the lbl prefix, this is a TextBox.
    ''' </summary>
    Friend WithEvents lblUN_ID As System.Windows.Forms.TextBox
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the lbl prefix, this is a NumericUpDown. It holds a Decimal Value limited by its
    ''' Minimum and Maximum.
    ''' </summary>
    Friend WithEvents lblSerialNumber_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTranaducerSerialNumber As System.Windows.Forms.Label
    Friend WithEvents WriteProtect As System.Windows.Forms.CheckBox
    Friend WithEvents HartSpec As System.Windows.Forms.TabPage
    Friend WithEvents PanelHartInfo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NoPreAmblesResponce As System.Windows.Forms.Label
    Friend WithEvents lblNoPreAmblesRepsonce As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents lblMaintenaceRequired As System.Windows.Forms.Label
    ''' <summary>
    ''' The extended status picture boxes are numbered 0 through 7, one for each of the eight bit
    ''' positions a Byte can hold.
    ''' </summary>
    Friend WithEvents EXDevStaBit0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceVariableAlert As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents lblOutsideTempRange As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents lblSensorIsolated As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit3PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents lblNotDef_4 As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit4PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents lblNotDef_3 As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit5PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents lblNotDef_2 As System.Windows.Forms.Label
    Friend WithEvents EXDevStaBit6PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents EXDevStaBit7PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblNotDef_1 As System.Windows.Forms.Label
    Friend WithEvents lblExtendedDevStatus As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents lblPVOutsideRange As System.Windows.Forms.Label
    ''' <summary>
    ''' The status picture boxes are likewise numbered 0 through 7, one for each bit position of a
    ''' Byte such as device_status.
    ''' </summary>
    Friend WithEvents DevStaBit0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents lblSVorTVOutsideRange As System.Windows.Forms.Label
    Friend WithEvents DevStaBit1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents lblmAOutputSaturated As System.Windows.Forms.Label
    Friend WithEvents DevStaBit2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents lblLoopFixed As System.Windows.Forms.Label
    Friend WithEvents DevStaBit3PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents lblStatusAvailable As System.Windows.Forms.Label
    Friend WithEvents DevStaBit4PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lblColdStart As System.Windows.Forms.Label
    Friend WithEvents DevStaBit5PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit6Label As System.Windows.Forms.Label
    Friend WithEvents DevStaBit6PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit7PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents DevStaBit7Label As System.Windows.Forms.Label
    Friend WithEvents lblDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents lblHartDevicSpec As System.Windows.Forms.Label
    Friend WithEvents NoPreAmblesRequest As System.Windows.Forms.Label
    Friend WithEvents lblUnqID As System.Windows.Forms.Label
    Friend WithEvents lblInfoUnqID As System.Windows.Forms.Label
    Friend WithEvents lblDeviceProfile As System.Windows.Forms.Label
    Friend WithEvents lblInfoDeviceProfile As System.Windows.Forms.Label
    Friend WithEvents lblExtdDistrID As System.Windows.Forms.Label
    Friend WithEvents lblInfoExtdLblDistID As System.Windows.Forms.Label
    Friend WithEvents lblExtdManID As System.Windows.Forms.Label
    Friend WithEvents lblInfoExtdManfrID As System.Windows.Forms.Label
    Friend WithEvents lblextDevStatus As System.Windows.Forms.Label
    Friend WithEvents lblExtdDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents lblConfigChange As System.Windows.Forms.Label
    Friend WithEvents lblInfoConfigChange As System.Windows.Forms.Label
    Friend WithEvents lblMaxVar As System.Windows.Forms.Label
    Friend WithEvents lblInfoMaxVar As System.Windows.Forms.Label
    Friend WithEvents lblID_2 As System.Windows.Forms.Label
    Friend WithEvents lblID_1 As System.Windows.Forms.Label
    Friend WithEvents lblID_0 As System.Windows.Forms.Label
    Friend WithEvents lblinfodeviceID_2 As System.Windows.Forms.Label
    Friend WithEvents lblInfoNoPreAmbles As System.Windows.Forms.Label
    Friend WithEvents lblinfodeviceID_1 As System.Windows.Forms.Label
    Friend WithEvents lblinfodeviceID_0 As System.Windows.Forms.Label
    Friend WithEvents lblInfoHardRev As System.Windows.Forms.Label
    Friend WithEvents lblInfoDeviceRev As System.Windows.Forms.Label
    Friend WithEvents lblInfoSoftRev As System.Windows.Forms.Label
    Friend WithEvents lblInfoHartRev As System.Windows.Forms.Label
    Friend WithEvents lblShortDeviceID As System.Windows.Forms.Label
    Friend WithEvents lblInfoShortID As System.Windows.Forms.Label
    Friend WithEvents lblDevRev As System.Windows.Forms.Label
    Friend WithEvents lblInfoManftID As System.Windows.Forms.Label
    Friend WithEvents lblManfID As System.Windows.Forms.Label
    Friend WithEvents lblSoftWareRev As System.Windows.Forms.Label
    Friend WithEvents lblHartVersion As System.Windows.Forms.Label
    Friend WithEvents lblHardwareRev As System.Windows.Forms.Label
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ReadID As System.Windows.Forms.Button
    Friend WithEvents ResetCal As System.Windows.Forms.Button
    Friend WithEvents lblinfoIDset As System.Windows.Forms.Label
    Friend WithEvents ID_1 As System.Windows.Forms.TextBox
    Friend WithEvents ID_2 As System.Windows.Forms.TextBox
    Friend WithEvents ID_0 As System.Windows.Forms.TextBox
    Friend WithEvents SetID As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents SaveCal As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lbl_raw_TC_mV As System.Windows.Forms.TextBox
    Friend WithEvents lbl_raw_mV As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_sw As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents lbl_raw_ohms As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' DataSet holds tables in memory only. Nothing in it persists unless it is written out
    ''' explicitly.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' These are Windows Forms timers, so Tick runs on the UI thread. Handlers may update controls
    ''' directly, but a slow handler freezes the form and delays every other timer's Tick.
    ''' </summary>
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' ULong is unsigned, so subtracting a larger value from a smaller one, such as 5 - 7, throws
    ''' OverflowException under Visual Basic's default overflow checking instead of giving a
    ''' negative result. Compare the two minute counters before subtracting them.
    ''' </summary>
    Private minutes_elapsed As ULong
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' my_filename and filename are separate fields. Setting one does not update the other.
    ''' </summary>
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' logTimer and logRate are Integers and start at 0 until assigned.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' Byte holds 0 to 255. Assigning 256 or a negative number throws OverflowException rather than
    ''' wrapping.
    ''' </summary>
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' These three limits are Bytes, so none can exceed 255. A counter of type Byte checked against
    ''' them overflows if it is incremented past 255.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    ''' <summary>
    ''' Declared As Object, so member calls through this field are late bound. A misspelt or missing
    ''' member shows up only at run time, not at compile time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' Nothing until an array is assigned. Each element must also be set to a Label before use.
    ''' </summary>
    Private mlabel() As Label
    Private Operating_time_from_manufacture As String
    Private Operating_time As String
    Private ConnectedTodevice As Boolean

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
    Private temp_srt As String
    Private itm As ListViewItem
    Private PV_units As String
    Private SV_units As String
    Private TV_units As String
    Private temperature_mode As Boolean
    ''' <summary>
    ''' Byte, so it carries exactly eight flag bits, 0 through 7.
    ''' </summary>
    Private device_status As Byte
    ''' <summary>
    ''' Decimal fields start at 0. Low and high values therefore begin equal until they are set.
    ''' </summary>
    Private profile_input_Units As String
    Private user_in_low As Decimal
    Private user_in_high As Decimal
    Private user_out_low As Decimal
    Private user_out_high As Decimal
    Private title As String

    ''' <summary>
    ''' Integer index that starts at 0 until it is assigned.
    ''' </summary>
    Private chart_log_No As Integer
    Private sensor_rangeText As String
    Private process_mode As Byte
    Private writeicon As Boolean
    Private readicon As Boolean

    Private sync As Boolean

End Class
