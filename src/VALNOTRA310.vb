Imports System.Threading

Imports System.Security.Cryptography

Imports System.Data
Imports System.Runtime
Imports System.ComponentModel


Imports System.Windows
Imports System.Windows.Forms

Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA310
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
    ''' WithEvents lets Handles clauses anywhere in the partial class bind to these fields.
    ''' Assigning a new object to such a field moves the bound handlers to that object. The Windows
    ''' Forms designer regenerates this list, so control declarations are changed through the
    ''' designer.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly. A slow Tick handler freezes the form, and ticks never run concurrently with each
    ''' other. This applies to Timerscan, Timer2 to Timer6 and ReadRefreshTimer as well.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadLiveData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0m_A As System.Windows.Forms.TextBox
    Friend WithEvents textCal200mV_A As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal200mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal10000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal2000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal2000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal500R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50R As System.Windows.Forms.Button
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonCalResistance As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents Panel_USB_Connected_Data As System.Windows.Forms.Panel
    Friend WithEvents PanelLiveData As System.Windows.Forms.Panel
    Friend WithEvents lblSensorA As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_sw As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_ohms As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_mV As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_TC_mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal_200mV_B As System.Windows.Forms.TextBox
    Friend WithEvents txtcal_0mV_B As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataSet2, like DataSet1, starts with no tables. Reading Tables(0) before a table is added
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents lblTranaducerSerialNumber As System.Windows.Forms.Label
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents lblDataLog As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents lblLogRate As System.Windows.Forms.Label
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents txtCalBy As System.Windows.Forms.TextBox
    Friend WithEvents lblCalBy As System.Windows.Forms.Label
    Friend WithEvents txtCalCertNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCalCertNumber As System.Windows.Forms.Label
    Friend WithEvents lblCalDate_1 As System.Windows.Forms.Label
    Friend WithEvents lblHistoryUnits As System.Windows.Forms.Label
    Friend WithEvents lblMinPvValue As System.Windows.Forms.Label
    Friend WithEvents lblMaxPvValue As System.Windows.Forms.Label
    Friend WithEvents TxtMaxPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtMinPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents lblOperationFromCalibration As System.Windows.Forms.Label
    Friend WithEvents lblOperationTimeFromManufacture As System.Windows.Forms.Label
    Friend WithEvents lblOperationData As System.Windows.Forms.Label
    Friend WithEvents TxtTotalOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents HartSpec As System.Windows.Forms.TabPage
    Friend WithEvents PanelHartInfo As System.Windows.Forms.Panel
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
    Friend WithEvents HartInfo As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblConfigCounter As System.Windows.Forms.Label
    Friend WithEvents CfgChangeCount As System.Windows.Forms.Label
    Friend WithEvents TextBoxLongTag As System.Windows.Forms.TextBox
    ''' <summary>
    ''' NumericUpDown.Value is Decimal. Assigning a value outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, and this applies to every NumericUpDown on the form when values
    ''' are loaded from the device or a file.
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
    ''' Day, month and year are three independent NumericUpDowns. Nothing at the control level
    ''' rejects a combination such as day 31 with month 2.
    ''' </summary>
    Friend WithEvents TagDateDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDateyear As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDatemonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents WriteProtect As System.Windows.Forms.CheckBox
    Friend WithEvents Output As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_output As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_Range As System.Windows.Forms.Panel
    Friend WithEvents mATrimLbl1 As System.Windows.Forms.Label
    Friend WithEvents TrimOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents mATrimLbl2 As System.Windows.Forms.Label
    Friend WithEvents TrimOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDACTrim As System.Windows.Forms.Label
    Friend WithEvents lblOutputCurrentLimits As System.Windows.Forms.Label
    Friend WithEvents MinLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLow As System.Windows.Forms.Label
    Friend WithEvents lblHigh As System.Windows.Forms.Label
    Friend WithEvents MaxLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel_Loop_Preset As System.Windows.Forms.Panel
    Friend WithEvents PresetOutputValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetOutputcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lbl4to20mASignal As System.Windows.Forms.Label
    Friend WithEvents lblLoopEnabled As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblRangeFor4to20mASpan As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDampingProfileOut As System.Windows.Forms.Label
    ''' <summary>
    ''' The two controls do not check each other. Each NumericUpDown enforces only its own
    ''' Minimum..Maximum, so PVLow 100 with PVHigh 0 is accepted by the controls. The same holds for
    ''' TrimOutLow/TrimOutHigh and MinLoopCurrent/MaxLoopCurrent.
    ''' </summary>
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHigh20mA As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLow4mA As System.Windows.Forms.Label
    Friend WithEvents lblProfileOut As System.Windows.Forms.Label
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelScaling As System.Windows.Forms.Panel
    Friend WithEvents lblTwoPointScale As System.Windows.Forms.Label
    Friend WithEvents lblLowScalePoint As System.Windows.Forms.Label
    Friend WithEvents lblHighScalePoint As System.Windows.Forms.Label
    Friend WithEvents ProfileInHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileInLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblProfileInUnits As System.Windows.Forms.Label
    Friend WithEvents lblsensorrange_profile As System.Windows.Forms.Label
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblProcessVariable_1 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CboPVUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents SensorA_Fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel_sensor_b As System.Windows.Forms.Panel
    Friend WithEvents lblSenBFail As System.Windows.Forms.Label
    Friend WithEvents SensorB_fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSenBOffset As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorAFailLabel As System.Windows.Forms.Label
    Friend WithEvents lblSenAOffset As System.Windows.Forms.Label
    Friend WithEvents PanelSensorSelect As System.Windows.Forms.Panel
    Friend WithEvents CboSelectSensor As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_TC_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_TC_Type As System.Windows.Forms.CheckBox
    Friend WithEvents lblColdJunction As System.Windows.Forms.Label
    Friend WithEvents lblThermocoupleOptions As System.Windows.Forms.Label
    Friend WithEvents FixedCJ_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboTC As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons are mutually exclusive only among siblings with the same parent container.
    ''' Moving one of these, or one of the wire-count or Scale radio buttons, to a different panel
    ''' breaks the one-of-N choice.
    ''' </summary>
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
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents lblSelectSensor As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents ButtonResetOperationData As System.Windows.Forms.Button
    Friend WithEvents lblCalibration As System.Windows.Forms.Label
    Friend WithEvents ButtonResetCalDate As System.Windows.Forms.Button
    Friend WithEvents LblCalDate As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lblSetPoint As System.Windows.Forms.Label
    Friend WithEvents Setpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCal1000mV_B As System.Windows.Forms.TextBox
    Friend WithEvents TxtCal1000mV_A As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal1000mV As System.Windows.Forms.Button
    Friend WithEvents lblTemperatureDiffScales As System.Windows.Forms.Label
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents SaveCal As System.Windows.Forms.Button
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    Friend WithEvents LblInfoProcessRange As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_out_Range As System.Windows.Forms.Label
    Friend WithEvents lblInfoProcessUnits As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_in_Range As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ScalieProfileOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOff As System.Windows.Forms.RadioButton
    Friend WithEvents lblPreProcess_1 As System.Windows.Forms.Label
    Friend WithEvents lblPVUnits As System.Windows.Forms.Label
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    ''' <summary>
    ''' These boxes hold user-typed text. Conversions such as CInt("12a") throw
    ''' InvalidCastException.
    ''' </summary>
    Friend WithEvents ID_0 As System.Windows.Forms.TextBox
    Friend WithEvents SetID As System.Windows.Forms.Button
    Friend WithEvents ID_1 As System.Windows.Forms.TextBox
    Friend WithEvents ID_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNumber_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    Friend WithEvents lblinfoIDset As System.Windows.Forms.Label
    Friend WithEvents ResetTrim As System.Windows.Forms.Button
    Friend WithEvents Trim20mA As System.Windows.Forms.Button
    Friend WithEvents Trim4mA As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblExtendedDevStatus As System.Windows.Forms.Label
    Friend WithEvents lblDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents NoPreAmblesResponce As System.Windows.Forms.Label
    Friend WithEvents lblNoPreAmblesRepsonce As System.Windows.Forms.Label
    Friend WithEvents lblLoopOff As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents lblBurnoutValues As System.Windows.Forms.Label
    Friend WithEvents ConnectionDiagramButton As System.Windows.Forms.Button
    Friend WithEvents Start_4mA_Trim As System.Windows.Forms.Button
    Friend WithEvents Start_20mA_Trim As System.Windows.Forms.Button
    Friend WithEvents HighTrimApplied As System.Windows.Forms.Label
    Friend WithEvents LowTrimApplied As System.Windows.Forms.Label
    Friend WithEvents lblUN_ID As System.Windows.Forms.TextBox
    Friend WithEvents lblTransmitterId As System.Windows.Forms.Label
    Friend WithEvents ResetCal As System.Windows.Forms.Button
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents ReadID As System.Windows.Forms.Button
    ''' <summary>
    ''' DevStaBit0 to DevStaBit7 and EXDevStaBit0 to EXDevStaBit7 give one picture box per bit
    ''' position 0–7 of an 8-bit value. In &amp;H81, only bits 0 and 7 are set.
    ''' </summary>
    Friend WithEvents DevStaBit7Label As System.Windows.Forms.Label
    Friend WithEvents DevStaBit7PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents DevStaBit6PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents DevStaBit6Label As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit3PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit4PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents DevStaBit5PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblPVOutsideRange As System.Windows.Forms.Label
    Friend WithEvents lblSVorTVOutsideRange As System.Windows.Forms.Label
    Friend WithEvents lblmAOutputSaturated As System.Windows.Forms.Label
    Friend WithEvents lblLoopFixed As System.Windows.Forms.Label
    Friend WithEvents lblStatusAvailable As System.Windows.Forms.Label
    Friend WithEvents lblColdStart As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents lblMaintenaceRequired As System.Windows.Forms.Label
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
    Friend WithEvents butSenABurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenABurnHigh As System.Windows.Forms.Button
    Friend WithEvents butSenBBurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenBBurnHigh As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonPlusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAutoReadSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonMiniusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonAutoRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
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
    Friend WithEvents lblLoopmA As System.Windows.Forms.Label
    Friend WithEvents mA_value As System.Windows.Forms.TextBox
    Friend WithEvents Percent_out_value As System.Windows.Forms.TextBox
    Friend WithEvents PV_value As System.Windows.Forms.TextBox
    Friend WithEvents ambient_value As System.Windows.Forms.TextBox
    Friend WithEvents ProfileIn As System.Windows.Forms.TextBox
    Friend WithEvents lblAmbient As System.Windows.Forms.Label
    Friend WithEvents lblPreProcess As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These Public fields can be read and changed by any form holding a reference to this one.
    ''' Renaming or retyping one affects code outside this class.
    ''' </summary>
    Public terms36 As Boolean
    Public terms4 As Boolean
    Public terms5 As Boolean
    Public ohms_range As Boolean
    Public gridLoad As Boolean
    ''' <summary>
    ''' Both are ULong, so a difference must take the larger value first. With Visual Basic's
    ''' default integer overflow checking, 5 - 10 raises OverflowException instead of giving -5 or
    ''' wrapping.
    ''' </summary>
    Dim minutes_elapsed As ULong
    Dim last_minutes_elapsed_used As ULong
    Private connection As Boolean
    ''' <summary>
    ''' Dim at class level means Private, so this and the other Dim fields are visible to every part
    ''' of the partial class but not to other forms.
    ''' </summary>
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Private filename As String
    ''' <summary>
    ''' Both start at 0 until assigned. Integer division (\) or Mod by logRate while it is 0 throws
    ''' DivideByZeroException, whereas / returns a Double infinity.
    ''' </summary>
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    ''' <summary>
    ''' A Byte holds 0 to 255. Under checked conversion, assigning 256 or -1 raises
    ''' OverflowException rather than wrapping, and this applies equally to PresentTab, max_segments
    ''' and the other Byte fields.
    ''' </summary>
    Dim Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Declared As Object, so member access on it is late-bound. A misspelled or missing member
    ''' fails only at run time with MissingMemberException, and with Option Strict On such calls do
    ''' not compile. The same applies to enabledTab.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' mlabel is Nothing until assigned. Controls created at run time appear only after they are
    ''' added to a parent's Controls collection.
    ''' </summary>
    Dim mlabel() As Label
    Dim Operating_time_from_manufacture As String
    Dim Operating_time As String
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' These arrays are Nothing until ReDim or assignment, like every array field in this class
    ''' declared without bounds. Reading an element or Length before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim in_min() As Decimal
    Dim in_max() As Decimal
    Dim input_units() As String
    Dim min_process() As Decimal
    Dim max_process() As Decimal
    ''' <summary>
    ''' Data_1 to Data_10 start as Nothing. The &amp; operator treats Nothing as an empty string,
    ''' but calling a method such as Trim on one of them before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String
    Dim temp_srt As String
    Dim str As String()
    ''' <summary>
    ''' A ListViewItem belongs to at most one ListView. Adding the same itm instance to a second
    ''' list, or twice to the same list, throws ArgumentException, so each row needs its own item.
    ''' </summary>
    Dim itm As ListViewItem
    Dim PV_units As String
    Dim SV_units As String
    Dim TV_units As String
    Dim temperature_mode As Boolean
    Dim device_status As Byte
    Dim profile_input_Units As String
    Dim profile_in_min As Decimal
    Dim profile_in_max As Decimal
    Dim user_in_low As Decimal
    Dim user_in_high As Decimal
    Dim user_out_low As Decimal
    Dim user_out_high As Decimal
    Dim title As String
    ''' <summary>
    ''' Each element of a Byte array holds 0 to 255, while the chart_ arrays below are Decimal.
    ''' Converting a chart_state value outside 0 to 255 back into log_state raises
    ''' OverflowException.
    ''' </summary>
    Dim log_state() As Byte
    Dim log_PV() As Decimal
    Dim log_TV() As Decimal
    Dim log_mA() As Decimal
    Dim chart_PV() As Decimal
    Dim chart_TV() As Decimal
    Dim chart_mA() As Decimal
    Dim chart_state() As Decimal
    Dim log() As Decimal
    ''' <summary>
    ''' Nothing until a Series is created. A Series is drawn only after it is added to a Chart's
    ''' Series collection, and adding two series with the same Name to one chart throws
    ''' ArgumentException.
    ''' </summary>
    Dim PV As Series
    Dim status As Series
    Dim chart_log_No As Integer
    Dim sensor_rangeText As String
    Dim process_mode As Byte
    Dim enabledTab As Object
    Dim writeicon As Boolean
    Dim readicon As Boolean

    Dim sync As Boolean
    Dim autoReadVis As Boolean
    Dim autoReadSecState As Integer
    ''' <summary>
    ''' These are Double, unlike the Decimal range fields above, and mixing the two needs a
    ''' conversion. Double arithmetic is binary, so 0.1 + 0.2 = 0.3 is False in Double but True in
    ''' Decimal.
    ''' </summary>
    Dim MinValProfile As Double
    Dim MaxValProfile As Double

End Class
