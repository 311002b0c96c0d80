<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA310ATEX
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

    Friend WithEvents Panel_RTD_Ohms_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_RTD_Type As System.Windows.Forms.CheckBox
    Friend WithEvents lblResistanceOptions As System.Windows.Forms.Label
    Friend WithEvents cboRTD As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectRange As System.Windows.Forms.Label
    ''' <summary>
    ''' lblSensor_Range is a ListView, not a Label. Its content goes in Items as ListViewItem rows,
    ''' which itm and str feed, not in Text.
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
    ''' <summary>
    ''' ScalieProfileOn, ScaleOn and ScaleOff are radio buttons. If they share Panel2 as their
    ''' container, checking one clears the others automatically.
    ''' </summary>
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
    ''' DataGridChannel and DataGrid are separate grids. Rows written to one do not appear in the
    ''' other.
    ''' </summary>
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
    ''' LblCalDate is a TextBox, so the user can edit its Text unless ReadOnly is set.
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
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataLog As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents lblLogRate As System.Windows.Forms.Label
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    Friend WithEvents HartInfo As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblConfigCounter As System.Windows.Forms.Label
    Friend WithEvents CfgChangeCount As System.Windows.Forms.Label
    Friend WithEvents TextBoxLongTag As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cboPollingAddress is a NumericUpDown, not a ComboBox. Its value comes from Value as a
    ''' Decimal, not from SelectedItem or SelectedIndex.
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
    Friend WithEvents TagDateDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDateyear As System.Windows.Forms.NumericUpDown
    Friend WithEvents TagDatemonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTransmitterId As System.Windows.Forms.Label
    ''' <summary>
    ''' lblUN_ID is a TextBox despite its label prefix.
    ''' </summary>
    Friend WithEvents lblUN_ID As System.Windows.Forms.TextBox
    Friend WithEvents SetSerialNumber As System.Windows.Forms.Button
    ''' <summary>
    ''' lblSerialNumber_1 is a NumericUpDown, so its number is read from Value. Its Text shows only
    ''' the formatted display.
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
    ''' <summary>
    ''' The EXDevStaBit picture boxes likewise number bits 0 to 7 of one status byte.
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
    ''' <summary>
    ''' ButtonPlusSeconds, ButtonMiniusSeconds and lblAutoReadSeconds are ToolStrip items. They are
    ''' reached through ToolStrip1.Items, not through the form's Controls collection.
    ''' </summary>
    Friend WithEvents ButtonPlusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAutoReadSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonMiniusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonAutoRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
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
    ''' DataSet1 and DataSet2 start with no tables. Each table must be added before a grid is bound
    ''' to it or rows are read from it.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' These are Windows Forms timers, so Tick runs on the UI thread. Handlers can read and set
    ''' controls directly, but a slow device read inside a Tick handler freezes the form until it
    ''' returns.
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
    ''' <summary>
    ''' RadVALNOTRA310X and RadVALNOTRA210X are radio buttons. Automatic radio buttons in the same container
    ''' clear each other when checked.
    ''' </summary>
    Friend WithEvents RadVALNOTRA310X As System.Windows.Forms.RadioButton
    Friend WithEvents RadVALNOTRA210X As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' minutes_elapsed and last_minutes_elapsed_used are unsigned. If minutes_elapsed -
    ''' last_minutes_elapsed_used is taken while the first is smaller, it raises OverflowException
    ''' instead of going negative, unless integer overflow checks are off. For example, 5 - 7
    ''' throws.
    ''' </summary>
    Private minutes_elapsed As ULong
    ''' <summary>
    ''' connection and the other Boolean flags start False until they are set.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' my_filename, filename and the other String fields start as Nothing. Calling a member such as
    ''' Length or Trim on one before it is assigned throws NullReferenceException.
    ''' </summary>
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' logTimer and logRate start at 0. A division by logRate before it is set raises
    ''' DivideByZeroException for integer division.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' Lin_Type and the other Byte fields hold only 0 to 255. Assigning a value outside that range,
    ''' or one that is computed outside it, raises OverflowException rather than wrapping.
    ''' </summary>
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' CallingForm is typed Object, so any member used on it is late-bound. A missing member fails
    ''' at run time, not at compile time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' mlabel is an array of Label references. Creating the array does not create the labels, so
    ''' each element stays Nothing until a Label is assigned to it.
    ''' </summary>
    Private mlabel() As Label
    Private Operating_time_from_manufacture As String
    Private Operating_time As String
    ''' <summary>
    ''' This Boolean starts False, so the form counts as not connected until it is set.
    ''' </summary>
    Private ConnectedTodevice As Boolean    'used to check during Autoread operations, whether the instrument is still connected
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
    ''' <summary>
    ''' itm holds one ListViewItem at a time. An item can belong to only one ListView, so adding the
    ''' same instance to a second list throws ArgumentException.
    ''' </summary>
    Private itm As ListViewItem
    Private PV_units As String
    Private SV_units As String
    Private TV_units As String
    Private temperature_mode As Boolean  'used to flag whether a temperature input mode is selected, to be set based on input mode. If true, global temperature units must be defined
    ''' <summary>
    ''' device_status is a single byte, so it holds at most eight flags. The eight DevStaBit picture
    ''' boxes number those bits 0 to 7.
    ''' </summary>
    Private device_status As Byte
    Private profile_input_Units As String   ' For displaying profile input range, e.g. mV range if input is TC mV, degC if input is RTD
    Private user_in_low As Decimal  'lowest input to be processed
    Private user_in_high As Decimal
    Private user_out_low As Decimal
    Private user_out_high As Decimal
    Private title As String
    ''' <summary>
    ''' chart_log_No is an Integer index. It starts at 0 and must stay within the chart arrays'
    ''' bounds when used to index them.
    ''' </summary>
    Private chart_log_No As Integer
    Private sensor_rangeText As String
    Private process_mode As Byte
    Private possibleDisconnect As Boolean ' this is used to flag a possible disconnect and make sure it doesn't happen twice
    Private ret As Byte
    Private intResponse As String
    Private trueProduct As Boolean
    ''' <summary>
    ''' Readivalue has no As clause, so it is an Object field and is Private because of Dim at class
    ''' level. Any value can be stored in it, and member calls on it are resolved only at run time.
    ''' This compiles only while Option Strict is off.
    ''' </summary>
    Dim Readivalue
    Private writeicon As Boolean
    Private readicon As Boolean
    Private sync As Boolean
    'HART_CAL.out_cal indices (8 output cal terms)
    Private Enum CAL_AO_Span
        mA_option = 0
        mA_measured = 1
        vA_option = 2
        vA_measured = 3
        vB_option = 4
        vB_measured = 5
        VC_option = 6
        VC_measured = 7
    End Enum
    'HART_CAL.in_cal indices (16 input cal terms)
    Private Enum CAL_AI_Span
        signal0_20 = 0
        vA_option = 1
        VA_measured = 2
        VB_option = 3
        VB_measured = 4
        G_option = 5
        G_measured = 6
        B_option = 7
        B_measured = 8
        VT = 9
        V_REF = 10
        VRJ = 11
        RTD_50ohm_option = 12
        RTD_200ohm_option = 13
        RTD_500ohm_option = 14
        RTD_5000ohm_option = 15
    End Enum
    'HART address of the transmitter on the USB lead
    Private Enum variable_id_msg As Byte
        DEVICE_ID = 1
    End Enum
    'device memory start of each sensor config block
    Private Enum CAL_CONFIG_MEMORY_WRITE_START_LOCATION
        HART_RTD_CONFIG = &H5300
        HART_TC_CONFIG = &H5400
        HART_PROFILE_CONFIG = &H5500
    End Enum
End Class
