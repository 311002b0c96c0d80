Imports SysaRex.Common
Imports SysaRex.GeneralFunctions

Imports users
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports SysaRex.VALNOTRA320
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA320ATEX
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
    ''' WithEvents ties every Handles clause to whatever object the field holds, so assigning a new
    ''' control to one of these fields moves its handlers to the new control and detaches them from
    ''' the old one.
    ''' </summary>
    Friend WithEvents PanelLiveData As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblLoopOff As System.Windows.Forms.Label
    Friend WithEvents lblSensorB As System.Windows.Forms.Label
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
    ''' NumericUpDown.Value is Decimal, and setting it outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, so device values must be clamped or the limits widened before
    ''' they are loaded.
    ''' </summary>
    Friend WithEvents Setpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents buttonSensorALow As System.Windows.Forms.Button
    Friend WithEvents ButtonSensorAHigh As System.Windows.Forms.Button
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
    ''' Despite the prefix, this is a ListView. Its content is held in Items, not in Text.
    ''' </summary>
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents lblSelectSensor As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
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
    Friend WithEvents lblPreProcess_1 As System.Windows.Forms.Label
    Friend WithEvents lblTwoPointScale As System.Windows.Forms.Label
    Friend WithEvents lblLowScalePoint As System.Windows.Forms.Label
    Friend WithEvents lblHighScalePoint As System.Windows.Forms.Label
    ''' <summary>
    ''' The profile input and output limits are also NumericUpDown controls, and the same range rule
    ''' applies when a loaded profile is shown.
    ''' </summary>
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
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents lblTemperatureDiffScales As System.Windows.Forms.Label
    Friend WithEvents lblTempScales As System.Windows.Forms.Label
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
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
    ''' <summary>
    ''' Both loop current limits are NumericUpDown controls, so any value read back from the device
    ''' has to lie within each control's Minimum and Maximum before it is assigned to Value.
    ''' </summary>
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
    ''' <summary>
    ''' Inside this class filter resolves to this control before the Microsoft.VisualBasic Filter
    ''' function, so an unqualified Filter(...) call does not reach the string function.
    ''' </summary>
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDampingProfileOut As System.Windows.Forms.Label
    ''' <summary>
    ''' PVLow and PVHigh are separate controls. Neither control checks the other, so low below high
    ''' is not enforced by these declarations.
    ''' </summary>
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHigh20mA As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLow4mA As System.Windows.Forms.Label
    Friend WithEvents lblProfileOut As System.Windows.Forms.Label
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label
    ''' <summary>
    ''' Inside this class Diagnostics resolves to this tab page, so a partly qualified
    ''' Diagnostics.Debug does not reach System.Diagnostics and needs the full namespace.
    ''' </summary>
    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents TxtMaxPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtMinPV As System.Windows.Forms.TextBox
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the prefix, this is a TextBox, so its content is free text and not a DateTime.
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
    Friend WithEvents HartInfo As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblConfigCounter As System.Windows.Forms.Label
    Friend WithEvents CfgChangeCount As System.Windows.Forms.Label
    Friend WithEvents TextBoxLongTag As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the prefix, this is a NumericUpDown. Read Value as a Decimal, not SelectedIndex or
    ''' SelectedItem.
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
    ''' Day, month and year are held in three independent controls. Each one limits only its own
    ''' value, so these controls alone do not reject a combination such as an impossible date.
    ''' </summary>
    Friend WithEvents TagDateDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDateyear As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDatemonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTransmitterId As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the prefix, this is an editable TextBox, not a Label.
    ''' </summary>
    Friend WithEvents lblUN_ID As System.Windows.Forms.TextBox
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the prefix, this is a NumericUpDown whose Value is a Decimal and is bounded by its
    ''' Minimum and Maximum.
    ''' </summary>
    Friend WithEvents lblSerialNumber_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTranaducerSerialNumber As System.Windows.Forms.Label
    Friend WithEvents WriteProtect As System.Windows.Forms.CheckBox
    Friend WithEvents HartSpec As System.Windows.Forms.TabPage
    Friend WithEvents PanelHartInfo As System.Windows.Forms.Panel
    Friend WithEvents NoPreAmblesResponce As System.Windows.Forms.Label
    Friend WithEvents lblNoPreAmblesRepsonce As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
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
    Friend WithEvents lblExtendedDevStatus As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents lblPVOutsideRange As System.Windows.Forms.Label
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
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TxtCal1000mV_B As System.Windows.Forms.TextBox
    Friend WithEvents TxtCal1000mV_A As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal1000mV As System.Windows.Forms.Button
    Friend WithEvents txtCal_200mV_B As System.Windows.Forms.TextBox
    Friend WithEvents txtcal_0mV_B As System.Windows.Forms.TextBox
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
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' ToolStrip items are shown in the order they were added to the strip, not in the order of
    ''' these declarations.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadLiveData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonPlusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAutoReadSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonMiniusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonAutoRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Inside this class Help resolves to this drop-down button before System.Windows.Forms.Help,
    ''' so calls such as Help.ShowHelp need the full namespace.
    ''' </summary>
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Both DataSet fields are designer-created containers and start with no tables until some are
    ''' added or loaded.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so handlers can touch controls directly. A
    ''' slow handler stalls the form, and a handler that calls Application.DoEvents can be
    ''' re-entered by the next Tick.
    ''' </summary>
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents Display As System.Windows.Forms.TabPage
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Cells are addressed by column and row. Moving a control to another cell changes which range
    ''' row it belongs to.
    ''' </summary>
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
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
    Friend WithEvents lblRange6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange6 As System.Windows.Forms.Label
    Friend WithEvents LabelMsgBHeader As System.Windows.Forms.Label
    Friend WithEvents LabelMsgAHeader As System.Windows.Forms.Label
    Friend WithEvents LabelRangeHeader As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSensorError As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage5 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage4 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage3 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage2 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBoxmessage0 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents lblSensorWireError As System.Windows.Forms.TextBox
    Friend WithEvents lblLoopStatus As System.Windows.Forms.Label
    Friend WithEvents txtLoopAdcError As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblmVErrorInfomation As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DisplayRange As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboDecimalPlaces As System.Windows.Forms.ComboBox
    Friend WithEvents autorangeLabel As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents mADisplay As System.Windows.Forms.ComboBox

#Region "Global Values for access by GUI"
    'Max and min values of span range per sensor type, this also includes the temperature units at the end
    'these are the hard limits of the selected sensor
    Dim min_sensor_range As Decimal
    ''' <summary>
    ''' Class-level Dim is Private. Both limits start at 0 until a sensor is selected, so a range
    ''' check made before that accepts only 0.
    ''' </summary>
    Dim max_sensor_range As Decimal

    'these are the absolute limits of the profile
    Dim profile_min As Decimal
    ''' <summary>
    ''' Like the sensor limits, both start at 0 until set.
    ''' </summary>
    Dim profile_max As Decimal

    ''' <summary>
    ''' The signal limits start at 0, so a span computed from them before they are set is 0, and
    ''' dividing by that span fails.
    ''' </summary>
    Dim signal_min As Decimal
    Dim signal_max As Decimal
    'these variables are used to control the decimal place input etc.
    Dim user_signal_low As Decimal
    ''' <summary>
    ''' These start at 0, the same as the other Decimal limits.
    ''' </summary>
    Dim user_signal_high As Decimal
    Dim user_profile_low As Decimal
    Dim user_profile_high As Decimal

    ''' <summary>
    ''' Both counters are unsigned. With VB's default overflow checks, subtracting the larger from
    ''' the smaller throws OverflowException instead of going negative.
    ''' </summary>
    Private minutes_elapsed As ULong

    ''' <summary>
    ''' All of these flags start False when the form is created.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean

    ''' <summary>
    ''' String fields start as Nothing. VB's = operator treats Nothing as equal to "", but String
    ''' methods called on Nothing throw NullReferenceException.
    ''' </summary>
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' These Integer fields start at 0. A rate of 0 used as a divisor or as a timer interval fails.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer

    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' Byte holds 0 to 255. With VB's default overflow checks, assigning a value outside that range
    ''' throws OverflowException.
    ''' </summary>
    Private Lin_Type As Byte

    ''' <summary>
    ''' Byte, so the tab index stored here must stay within 0 to 255.
    ''' </summary>
    Public PresentTab As Byte

    Public setup As Boolean ' indiactes the setup is run
    ''' <summary>
    ''' These maximum counts are Byte, so each is capped at 255, and all start at 0 until set.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte


    ''' <summary>
    ''' Fields typed Object are late-bound. Member calls on them compile only with Option Strict Off
    ''' and fail at run time if the member is missing.
    ''' </summary>
    Dim CallingForm As Object

    ''' <summary>
    ''' Nothing until an array of labels is assigned. Elements of a newly sized array are Nothing
    ''' until each Label is created.
    ''' </summary>
    Dim mlabel() As Label

    Dim Operating_time_from_manufacture As String
    Dim Operating_time As String

    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' Data_1 to Data_10 are ten separate String fields, not an array, so they cannot be looped
    ''' over by index.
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
    Private temp_srt As String
    Private itm As ListViewItem
    ''' <summary>
    ''' The unit strings start as Nothing until assigned.
    ''' </summary>
    Private PV_units As String
    Private SV_units As String
    Private TV_units As String
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private temperature_mode As Boolean

    ''' <summary>
    ''' Byte, so it holds one 8-bit status value. The form shows one picture box per bit, from bit 0
    ''' to bit 7.
    ''' </summary>
    Private device_status As Byte

    'temp vars for storing user input
    Private profile_input_Units As String
    ''' <summary>
    ''' Decimal keeps decimal fractions exact. For example, 0.1 + 0.2 = 0.3 exactly, so user-entered
    ''' limits compare equal without rounding tolerance.
    ''' </summary>
    Private user_in_low As Decimal
    Private user_in_high As Decimal
    Private user_out_low As Decimal
    Private user_out_high As Decimal

    'variables to use for loggin temp data
    Private title As String
    'temp arrays while logging


    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private chart_log_No As Integer

    Private sensor_rangeText As String
    ''' <summary>
    ''' Byte with a default of 0, so 0 is the mode before anything is assigned.
    ''' </summary>
    Private process_mode As Byte ' defines if it's the profile or process which has the focus

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private possibleDisconnect As Boolean

    ''' <summary>
    ''' Byte, so assigning a result outside 0 to 255 throws OverflowException.
    ''' </summary>
    Dim ret As Byte
    Private intResponse As String

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim trueProduct As Boolean
    ''' <summary>
    ''' Also typed Object. Numeric use needs a conversion that can throw InvalidCastException when
    ''' the held value is not numeric.
    ''' </summary>
    Dim Readivalue As Object

    ''' <summary>
    ''' Both icon flags start False.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private sync As Boolean

#End Region
End Class
