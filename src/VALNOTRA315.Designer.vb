Partial Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel_USB_Connected_Data = New System.Windows.Forms.Panel()
        Me.PanelLiveData = New System.Windows.Forms.Panel()
        Me.lblSlidewireWarning = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblLoopOff = New System.Windows.Forms.Label()
        Me.lblSensorWireError = New System.Windows.Forms.TextBox()
        Me.lblLoopStatus = New System.Windows.Forms.Label()
        Me.txtLoopAdcError = New System.Windows.Forms.TextBox()
        Me.lblSensorB = New System.Windows.Forms.Label()
        Me.lblSensorWireStatus = New System.Windows.Forms.Label()
        Me.lblmVErrorInfomation = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.SensorB = New System.Windows.Forms.TextBox()
        Me.SensorA = New System.Windows.Forms.TextBox()
        Me.lblLoopOutput = New System.Windows.Forms.Label()
        Me.lblProcessVariable = New System.Windows.Forms.Label()
        Me.lblSensorA = New System.Windows.Forms.Label()
        Me.lblLoopmA = New System.Windows.Forms.Label()
        Me.mA_value = New System.Windows.Forms.TextBox()
        Me.Percent_out_value = New System.Windows.Forms.TextBox()
        Me.PV_value = New System.Windows.Forms.TextBox()
        Me.ambient_value = New System.Windows.Forms.TextBox()
        Me.ProfileIn = New System.Windows.Forms.TextBox()
        Me.lblAmbient = New System.Windows.Forms.Label()
        Me.lblPreProcess = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblSetPoint = New System.Windows.Forms.Label()
        Me.Setpoint = New System.Windows.Forms.NumericUpDown()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.PanelSensorConfig = New System.Windows.Forms.Panel()
        Me.butSenABurnLow = New System.Windows.Forms.Button()
        Me.butSenABurnHigh = New System.Windows.Forms.Button()
        Me.SensorA_Fail = New System.Windows.Forms.NumericUpDown()
        Me.Panel_sensor_b = New System.Windows.Forms.Panel()
        Me.butSenBBurnLow = New System.Windows.Forms.Button()
        Me.butSenBBurnHigh = New System.Windows.Forms.Button()
        Me.lblSenBFail = New System.Windows.Forms.Label()
        Me.SensorB_fail = New System.Windows.Forms.NumericUpDown()
        Me.SensorOffset_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblSenBOffset = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.SensorAFailLabel = New System.Windows.Forms.Label()
        Me.lblSenAOffset = New System.Windows.Forms.Label()
        Me.PanelSensorSelect = New System.Windows.Forms.Panel()
        Me.ConnectionDiagramButton = New System.Windows.Forms.Button()
        Me.CboSelectSensor = New System.Windows.Forms.ComboBox()
        Me.Panel_TC_Select = New System.Windows.Forms.Panel()
        Me.Select_TC_Type = New System.Windows.Forms.CheckBox()
        Me.lblColdJunction = New System.Windows.Forms.Label()
        Me.lblThermocoupleOptions = New System.Windows.Forms.Label()
        Me.FixedCJ_value = New System.Windows.Forms.NumericUpDown()
        Me.cboTC = New System.Windows.Forms.ComboBox()
        Me.RadioButtonCJFixed = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCJAuto = New System.Windows.Forms.RadioButton()
        Me.Panel_Res_wires = New System.Windows.Forms.Panel()
        Me.RadioButton4Wire = New System.Windows.Forms.RadioButton()
        Me.RadioButton3Wire = New System.Windows.Forms.RadioButton()
        Me.RadioButton2Wire = New System.Windows.Forms.RadioButton()
        Me.lblLeads = New System.Windows.Forms.Label()
        Me.Panel_RTD_Ohms_Select = New System.Windows.Forms.Panel()
        Me.Select_RTD_Type = New System.Windows.Forms.CheckBox()
        Me.lblResistanceOptions = New System.Windows.Forms.Label()
        Me.cboRTD = New System.Windows.Forms.ComboBox()
        Me.lblSelectRange = New System.Windows.Forms.Label()
        Me.lblSensor_Range = New System.Windows.Forms.ListView()
        Me.lblSelectSensor = New System.Windows.Forms.Label()
        Me.ProcessScaling = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.PanelTempWizard = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DegC2DegC = New System.Windows.Forms.Button()
        Me.DegC2DegRunit = New System.Windows.Forms.Button()
        Me.DegC2DegFunits = New System.Windows.Forms.Button()
        Me.lblTemperatureDiffScales = New System.Windows.Forms.Label()
        Me.DegC2K = New System.Windows.Forms.Button()
        Me.DegC2DegR = New System.Windows.Forms.Button()
        Me.DegC2DegF = New System.Windows.Forms.Button()
        Me.LblTempWizard = New System.Windows.Forms.Label()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.Lbl_Profile_out_Range = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ScalieProfileOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOff = New System.Windows.Forms.RadioButton()
        Me.Lbl_Profile_in_Range = New System.Windows.Forms.Label()
        Me.lblInfoProcessUnits = New System.Windows.Forms.Label()
        Me.LblInfoProcessRange = New System.Windows.Forms.Label()
        Me.PanelScaling = New System.Windows.Forms.Panel()
        Me.lblOhmsNote = New System.Windows.Forms.Label()
        Me.lblPreProcess_1 = New System.Windows.Forms.Label()
        Me.lblTwoPointScale = New System.Windows.Forms.Label()
        Me.lblLowScalePoint = New System.Windows.Forms.Label()
        Me.lblHighScalePoint = New System.Windows.Forms.Label()
        Me.ProfileInHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileInLo = New System.Windows.Forms.NumericUpDown()
        Me.LblProfileInUnits = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lblPVUnits = New System.Windows.Forms.Label()
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown()
        Me.lblProcessVariable_1 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblsensorrange_profile = New System.Windows.Forms.Label()
        Me.CboPVUnits = New System.Windows.Forms.ComboBox()
        Me.DataGridChannel = New System.Windows.Forms.DataGridView()
        Me.Output = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel_Loop_output = New System.Windows.Forms.Panel()
        Me.Trim20mA = New System.Windows.Forms.Button()
        Me.Start_20mA_Trim = New System.Windows.Forms.Button()
        Me.HighTrimApplied = New System.Windows.Forms.Label()
        Me.Trim4mA = New System.Windows.Forms.Button()
        Me.LowTrimApplied = New System.Windows.Forms.Label()
        Me.Panel_Loop_Range = New System.Windows.Forms.Panel()
        Me.lblBurnoutValues = New System.Windows.Forms.Label()
        Me.lblOutputCurrentLimits = New System.Windows.Forms.Label()
        Me.MinLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.lblLow = New System.Windows.Forms.Label()
        Me.lblHigh = New System.Windows.Forms.Label()
        Me.MaxLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.mATrimLbl2 = New System.Windows.Forms.Label()
        Me.Start_4mA_Trim = New System.Windows.Forms.Button()
        Me.Panel_Loop_Preset = New System.Windows.Forms.Panel()
        Me.PresetOutputValue = New System.Windows.Forms.NumericUpDown()
        Me.PresetOutputcheckBox = New System.Windows.Forms.CheckBox()
        Me.TrimOutLow = New System.Windows.Forms.NumericUpDown()
        Me.mATrimLbl1 = New System.Windows.Forms.Label()
        Me.ResetTrim = New System.Windows.Forms.Button()
        Me.lblDACTrim = New System.Windows.Forms.Label()
        Me.TrimOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.lbl4to20mASignal = New System.Windows.Forms.Label()
        Me.lblLoopEnabled = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.lblRangeFor4to20mASpan = New System.Windows.Forms.Label()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.lblDampingProfileOut = New System.Windows.Forms.Label()
        Me.PVLow = New System.Windows.Forms.NumericUpDown()
        Me.lblHigh20mA = New System.Windows.Forms.Label()
        Me.PVHigh = New System.Windows.Forms.NumericUpDown()
        Me.lblLow4mA = New System.Windows.Forms.Label()
        Me.lblProfileOut = New System.Windows.Forms.Label()
        Me.lblPV_Out_Range_Units = New System.Windows.Forms.Label()
        Me.Diagnostics = New System.Windows.Forms.TabPage()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.TxtMaxPV = New System.Windows.Forms.TextBox()
        Me.TxtMinPV = New System.Windows.Forms.TextBox()
        Me.SaveAllDataToPC = New System.Windows.Forms.Button()
        Me.LblCalDate = New System.Windows.Forms.TextBox()
        Me.ButtonResetCalDate = New System.Windows.Forms.Button()
        Me.ButtonResetOperationData = New System.Windows.Forms.Button()
        Me.lblCalibration = New System.Windows.Forms.Label()
        Me.txtCalBy = New System.Windows.Forms.TextBox()
        Me.lblCalBy = New System.Windows.Forms.Label()
        Me.txtCalCertNumber = New System.Windows.Forms.TextBox()
        Me.lblCalCertNumber = New System.Windows.Forms.Label()
        Me.lblCalDate_1 = New System.Windows.Forms.Label()
        Me.lblHistoryUnits = New System.Windows.Forms.Label()
        Me.lblMinPvValue = New System.Windows.Forms.Label()
        Me.lblMaxPvValue = New System.Windows.Forms.Label()
        Me.TxtOperationTime = New System.Windows.Forms.TextBox()
        Me.lblOperationFromCalibration = New System.Windows.Forms.Label()
        Me.lblOperationTimeFromManufacture = New System.Windows.Forms.Label()
        Me.lblOperationData = New System.Windows.Forms.Label()
        Me.TxtTotalOperationTime = New System.Windows.Forms.TextBox()
        Me.ButtonReadHistory = New System.Windows.Forms.Button()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.DataLog = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CboDataLogRate = New System.Windows.Forms.ComboBox()
        Me.lblDataLog = New System.Windows.Forms.Label()
        Me.ClearLoggedData = New System.Windows.Forms.Button()
        Me.lblLogRate = New System.Windows.Forms.Label()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.ButtonReadLog = New System.Windows.Forms.Button()
        Me.HartInfo = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TextBoxMessage = New System.Windows.Forms.TextBox()
        Me.lblConfigCounter = New System.Windows.Forms.Label()
        Me.CfgChangeCount = New System.Windows.Forms.Label()
        Me.TextBoxLongTag = New System.Windows.Forms.TextBox()
        Me.cboPollingAddress = New System.Windows.Forms.NumericUpDown()
        Me.FinalAssyNumber = New System.Windows.Forms.NumericUpDown()
        Me.lblPollingAddress = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.TextboxTag = New System.Windows.Forms.TextBox()
        Me.lblFinalAssemblyNumber = New System.Windows.Forms.Label()
        Me.lblLongTag = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTagNumber = New System.Windows.Forms.Label()
        Me.TextboxDescription = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.TagDateDay = New System.Windows.Forms.NumericUpDown()
        Me.TagDateyear = New System.Windows.Forms.NumericUpDown()
        Me.TagDatemonth = New System.Windows.Forms.NumericUpDown()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTransmitterId = New System.Windows.Forms.Label()
        Me.lblUN_ID = New System.Windows.Forms.TextBox()
        Me.SetSerialNumber = New System.Windows.Forms.Button()
        Me.lblSerialNumber_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTranaducerSerialNumber = New System.Windows.Forms.Label()
        Me.WriteProtect = New System.Windows.Forms.CheckBox()
        Me.HartSpec = New System.Windows.Forms.TabPage()
        Me.PanelHartInfo = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NoPreAmblesResponce = New System.Windows.Forms.Label()
        Me.lblNoPreAmblesRepsonce = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.lblMaintenaceRequired = New System.Windows.Forms.Label()
        Me.EXDevStaBit0PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.lblDeviceVariableAlert = New System.Windows.Forms.Label()
        Me.EXDevStaBit1PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.lblOutsideTempRange = New System.Windows.Forms.Label()
        Me.EXDevStaBit2PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.lblSensorIsolated = New System.Windows.Forms.Label()
        Me.EXDevStaBit3PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.lblNotDef_4 = New System.Windows.Forms.Label()
        Me.EXDevStaBit4PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.lblNotDef_3 = New System.Windows.Forms.Label()
        Me.EXDevStaBit5PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.lblNotDef_2 = New System.Windows.Forms.Label()
        Me.EXDevStaBit6PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.EXDevStaBit7PicBox = New System.Windows.Forms.PictureBox()
        Me.lblNotDef_1 = New System.Windows.Forms.Label()
        Me.lblExtendedDevStatus = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.lblPVOutsideRange = New System.Windows.Forms.Label()
        Me.DevStaBit0PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.lblSVorTVOutsideRange = New System.Windows.Forms.Label()
        Me.DevStaBit1PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.lblmAOutputSaturated = New System.Windows.Forms.Label()
        Me.DevStaBit2PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lblLoopFixed = New System.Windows.Forms.Label()
        Me.DevStaBit3PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.lblStatusAvailable = New System.Windows.Forms.Label()
        Me.DevStaBit4PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lblColdStart = New System.Windows.Forms.Label()
        Me.DevStaBit5PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.DevStaBit6Label = New System.Windows.Forms.Label()
        Me.DevStaBit6PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DevStaBit7PicBox = New System.Windows.Forms.PictureBox()
        Me.DevStaBit7Label = New System.Windows.Forms.Label()
        Me.lblDeviceStatus = New System.Windows.Forms.Label()
        Me.lblHartDevicSpec = New System.Windows.Forms.Label()
        Me.NoPreAmblesRequest = New System.Windows.Forms.Label()
        Me.lblUnqID = New System.Windows.Forms.Label()
        Me.lblInfoUnqID = New System.Windows.Forms.Label()
        Me.lblDeviceProfile = New System.Windows.Forms.Label()
        Me.lblInfoDeviceProfile = New System.Windows.Forms.Label()
        Me.lblExtdDistrID = New System.Windows.Forms.Label()
        Me.lblInfoExtdLblDistID = New System.Windows.Forms.Label()
        Me.lblExtdManID = New System.Windows.Forms.Label()
        Me.lblInfoExtdManfrID = New System.Windows.Forms.Label()
        Me.lblextDevStatus = New System.Windows.Forms.Label()
        Me.lblExtdDeviceStatus = New System.Windows.Forms.Label()
        Me.lblConfigChange = New System.Windows.Forms.Label()
        Me.lblInfoConfigChange = New System.Windows.Forms.Label()
        Me.lblMaxVar = New System.Windows.Forms.Label()
        Me.lblInfoMaxVar = New System.Windows.Forms.Label()
        Me.lblID_2 = New System.Windows.Forms.Label()
        Me.lblID_1 = New System.Windows.Forms.Label()
        Me.lblID_0 = New System.Windows.Forms.Label()
        Me.lblinfodeviceID_2 = New System.Windows.Forms.Label()
        Me.lblInfoNoPreAmbles = New System.Windows.Forms.Label()
        Me.lblinfodeviceID_1 = New System.Windows.Forms.Label()
        Me.lblinfodeviceID_0 = New System.Windows.Forms.Label()
        Me.lblInfoHardRev = New System.Windows.Forms.Label()
        Me.lblInfoDeviceRev = New System.Windows.Forms.Label()
        Me.lblInfoSoftRev = New System.Windows.Forms.Label()
        Me.lblInfoHartRev = New System.Windows.Forms.Label()
        Me.lblShortDeviceID = New System.Windows.Forms.Label()
        Me.lblInfoShortID = New System.Windows.Forms.Label()
        Me.lblDevRev = New System.Windows.Forms.Label()
        Me.lblInfoManftID = New System.Windows.Forms.Label()
        Me.lblManfID = New System.Windows.Forms.Label()
        Me.lblSoftWareRev = New System.Windows.Forms.Label()
        Me.lblHartVersion = New System.Windows.Forms.Label()
        Me.lblHardwareRev = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.ResetCal = New System.Windows.Forms.Button()
        Me.lblinfoIDset = New System.Windows.Forms.Label()
        Me.ID_1 = New System.Windows.Forms.TextBox()
        Me.ID_2 = New System.Windows.Forms.TextBox()
        Me.ID_0 = New System.Windows.Forms.TextBox()
        Me.SetID = New System.Windows.Forms.Button()
        Me.LoadCal = New System.Windows.Forms.Button()
        Me.SaveCal = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbl_raw_TC_mV = New System.Windows.Forms.TextBox()
        Me.lbl_raw_mV = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbl_raw_sw = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.lbl_raw_ohms = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset0_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal20_0mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4_0mA_1 = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TxtCal1000mV_B = New System.Windows.Forms.TextBox()
        Me.TxtCal1000mV_A = New System.Windows.Forms.TextBox()
        Me.ButtonCal1000mV = New System.Windows.Forms.Button()
        Me.txtCal_200mV_B = New System.Windows.Forms.TextBox()
        Me.txtcal_0mV_B = New System.Windows.Forms.TextBox()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0m_A = New System.Windows.Forms.TextBox()
        Me.textCal200mV_A = New System.Windows.Forms.TextBox()
        Me.ButtonCal200mV = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.textCal10000R = New System.Windows.Forms.TextBox()
        Me.textCal2000R = New System.Windows.Forms.TextBox()
        Me.textCal500R = New System.Windows.Forms.TextBox()
        Me.textCal50R = New System.Windows.Forms.TextBox()
        Me.ButtonCal10000R = New System.Windows.Forms.Button()
        Me.ButtonCal2000R = New System.Windows.Forms.Button()
        Me.ButtonCal500R = New System.Windows.Forms.Button()
        Me.ButtonCal50R = New System.Windows.Forms.Button()
        Me.ButtonCalmV = New System.Windows.Forms.Button()
        Me.ButtonCalResistance = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadLiveData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonPlusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.lblAutoReadSeconds = New System.Windows.Forms.ToolStripLabel()
        Me.ButtonMiniusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.ButtonAutoRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.ReadRefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DataSet2 = New System.Data.DataSet()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBoxNamur43 = New System.Windows.Forms.CheckBox()
        Me.Panel_USB_Connected_Data.SuspendLayout()
        Me.PanelLiveData.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.Setpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensorConfig.SuspendLayout()
        CType(Me.SensorA_Fail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_sensor_b.SuspendLayout()
        CType(Me.SensorB_fail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensorSelect.SuspendLayout()
        Me.Panel_TC_Select.SuspendLayout()
        CType(Me.FixedCJ_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Res_wires.SuspendLayout()
        Me.Panel_RTD_Ohms_Select.SuspendLayout()
        Me.ProcessScaling.SuspendLayout()
        Me.PanelProfile.SuspendLayout()
        Me.PanelTempWizard.SuspendLayout()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PanelScaling.SuspendLayout()
        CType(Me.ProfileInHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileInLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Output.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel_Loop_output.SuspendLayout()
        Me.Panel_Loop_Range.SuspendLayout()
        CType(Me.MinLoopCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxLoopCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Loop_Preset.SuspendLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrimOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrimOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Diagnostics.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.DataLog.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HartInfo.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.cboPollingAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FinalAssyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDateDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDateyear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDatemonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.lblSerialNumber_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HartSpec.SuspendLayout()
        Me.PanelHartInfo.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.EXDevStaBit0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        CType(Me.EXDevStaBit1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel26.SuspendLayout()
        CType(Me.EXDevStaBit2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel27.SuspendLayout()
        CType(Me.EXDevStaBit3PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel28.SuspendLayout()
        CType(Me.EXDevStaBit4PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel29.SuspendLayout()
        CType(Me.EXDevStaBit5PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel30.SuspendLayout()
        CType(Me.EXDevStaBit6PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel31.SuspendLayout()
        CType(Me.EXDevStaBit7PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel23.SuspendLayout()
        CType(Me.DevStaBit0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel22.SuspendLayout()
        CType(Me.DevStaBit1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        CType(Me.DevStaBit2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        CType(Me.DevStaBit3PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        CType(Me.DevStaBit4PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.DevStaBit5PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.DevStaBit6PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DevStaBit7PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_USB_Connected_Data
        '
        Me.Panel_USB_Connected_Data.BackColor = System.Drawing.Color.White
        Me.Panel_USB_Connected_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_USB_Connected_Data.Controls.Add(Me.PanelLiveData)
        Me.Panel_USB_Connected_Data.Location = New System.Drawing.Point(8, 294)
        Me.Panel_USB_Connected_Data.Name = "Panel_USB_Connected_Data"
        Me.Panel_USB_Connected_Data.Size = New System.Drawing.Size(946, 166)
        Me.Panel_USB_Connected_Data.TabIndex = 294
        '
        'PanelLiveData
        '
        Me.PanelLiveData.BackColor = System.Drawing.Color.White
        Me.PanelLiveData.Controls.Add(Me.lblSlidewireWarning)
        Me.PanelLiveData.Controls.Add(Me.Label46)
        Me.PanelLiveData.Controls.Add(Me.lblLoopOff)
        Me.PanelLiveData.Controls.Add(Me.lblSensorWireError)
        Me.PanelLiveData.Controls.Add(Me.lblLoopStatus)
        Me.PanelLiveData.Controls.Add(Me.txtLoopAdcError)
        Me.PanelLiveData.Controls.Add(Me.lblSensorB)
        Me.PanelLiveData.Controls.Add(Me.lblSensorWireStatus)
        Me.PanelLiveData.Controls.Add(Me.lblmVErrorInfomation)
        Me.PanelLiveData.Controls.Add(Me.Label62)
        Me.PanelLiveData.Controls.Add(Me.SensorB)
        Me.PanelLiveData.Controls.Add(Me.SensorA)
        Me.PanelLiveData.Controls.Add(Me.lblLoopOutput)
        Me.PanelLiveData.Controls.Add(Me.lblProcessVariable)
        Me.PanelLiveData.Controls.Add(Me.lblSensorA)
        Me.PanelLiveData.Controls.Add(Me.lblLoopmA)
        Me.PanelLiveData.Controls.Add(Me.mA_value)
        Me.PanelLiveData.Controls.Add(Me.Percent_out_value)
        Me.PanelLiveData.Controls.Add(Me.PV_value)
        Me.PanelLiveData.Controls.Add(Me.ambient_value)
        Me.PanelLiveData.Controls.Add(Me.ProfileIn)
        Me.PanelLiveData.Controls.Add(Me.lblAmbient)
        Me.PanelLiveData.Controls.Add(Me.lblPreProcess)
        Me.PanelLiveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelLiveData.Location = New System.Drawing.Point(4, 3)
        Me.PanelLiveData.Name = "PanelLiveData"
        Me.PanelLiveData.Size = New System.Drawing.Size(941, 158)
        Me.PanelLiveData.TabIndex = 1
        '
        'lblSlidewireWarning
        '
        Me.lblSlidewireWarning.AutoSize = True
        Me.lblSlidewireWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlidewireWarning.Location = New System.Drawing.Point(6, 143)
        Me.lblSlidewireWarning.Name = "lblSlidewireWarning"
        Me.lblSlidewireWarning.Size = New System.Drawing.Size(780, 15)
        Me.lblSlidewireWarning.TabIndex = 370
        Me.lblSlidewireWarning.Text = "* No wiper wire brake detect for values above 2 k ohms. If required, shunt slidewi" & _
    "re with 1 k ohm resistor. Burn out limited to (4 to 20) mA range." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblSlidewireWarning.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(55, 54)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(0, 16)
        Me.Label46.TabIndex = 368
        '
        'lblLoopOff
        '
        Me.lblLoopOff.BackColor = System.Drawing.Color.Transparent
        Me.lblLoopOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoopOff.Location = New System.Drawing.Point(617, 75)
        Me.lblLoopOff.Name = "lblLoopOff"
        Me.lblLoopOff.Size = New System.Drawing.Size(314, 20)
        Me.lblLoopOff.TabIndex = 367
        '
        'lblSensorWireError
        '
        Me.lblSensorWireError.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSensorWireError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensorWireError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorWireError.ForeColor = System.Drawing.Color.Black
        Me.lblSensorWireError.Location = New System.Drawing.Point(150, 118)
        Me.lblSensorWireError.Name = "lblSensorWireError"
        Me.lblSensorWireError.ReadOnly = True
        Me.lblSensorWireError.Size = New System.Drawing.Size(416, 22)
        Me.lblSensorWireError.TabIndex = 358
        Me.lblSensorWireError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLoopStatus
        '
        Me.lblLoopStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblLoopStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopStatus.Location = New System.Drawing.Point(578, 120)
        Me.lblLoopStatus.Name = "lblLoopStatus"
        Me.lblLoopStatus.Size = New System.Drawing.Size(94, 20)
        Me.lblLoopStatus.TabIndex = 360
        Me.lblLoopStatus.Text = "Loop Status:"
        '
        'txtLoopAdcError
        '
        Me.txtLoopAdcError.BackColor = System.Drawing.Color.AliceBlue
        Me.txtLoopAdcError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoopAdcError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoopAdcError.ForeColor = System.Drawing.Color.Black
        Me.txtLoopAdcError.Location = New System.Drawing.Point(678, 118)
        Me.txtLoopAdcError.Name = "txtLoopAdcError"
        Me.txtLoopAdcError.ReadOnly = True
        Me.txtLoopAdcError.Size = New System.Drawing.Size(252, 22)
        Me.txtLoopAdcError.TabIndex = 361
        Me.txtLoopAdcError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSensorB
        '
        Me.lblSensorB.AutoSize = True
        Me.lblSensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorB.Location = New System.Drawing.Point(53, 54)
        Me.lblSensorB.Name = "lblSensorB"
        Me.lblSensorB.Size = New System.Drawing.Size(132, 16)
        Me.lblSensorB.TabIndex = 270
        Me.lblSensorB.Text = "Sensor B :     (Qv):"
        '
        'lblSensorWireStatus
        '
        Me.lblSensorWireStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblSensorWireStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorWireStatus.Location = New System.Drawing.Point(1, 120)
        Me.lblSensorWireStatus.Name = "lblSensorWireStatus"
        Me.lblSensorWireStatus.Size = New System.Drawing.Size(147, 20)
        Me.lblSensorWireStatus.TabIndex = 357
        Me.lblSensorWireStatus.Text = "Sensor Wire Status:"
        '
        'lblmVErrorInfomation
        '
        Me.lblmVErrorInfomation.BackColor = System.Drawing.Color.Transparent
        Me.lblmVErrorInfomation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmVErrorInfomation.Location = New System.Drawing.Point(6, 98)
        Me.lblmVErrorInfomation.Name = "lblmVErrorInfomation"
        Me.lblmVErrorInfomation.Size = New System.Drawing.Size(276, 20)
        Me.lblmVErrorInfomation.TabIndex = 359
        Me.lblmVErrorInfomation.Text = "(No sensor wire error check in mV mode)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(147, 7)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(0, 16)
        Me.Label62.TabIndex = 269
        '
        'SensorB
        '
        Me.SensorB.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB.ForeColor = System.Drawing.Color.Blue
        Me.SensorB.Location = New System.Drawing.Point(56, 73)
        Me.SensorB.Name = "SensorB"
        Me.SensorB.ReadOnly = True
        Me.SensorB.Size = New System.Drawing.Size(150, 22)
        Me.SensorB.TabIndex = 268
        Me.SensorB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SensorA
        '
        Me.SensorA.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA.ForeColor = System.Drawing.Color.Blue
        Me.SensorA.Location = New System.Drawing.Point(56, 27)
        Me.SensorA.Name = "SensorA"
        Me.SensorA.ReadOnly = True
        Me.SensorA.Size = New System.Drawing.Size(150, 22)
        Me.SensorA.TabIndex = 267
        Me.SensorA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLoopOutput
        '
        Me.lblLoopOutput.AutoSize = True
        Me.lblLoopOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopOutput.Location = New System.Drawing.Point(445, 7)
        Me.lblLoopOutput.Name = "lblLoopOutput"
        Me.lblLoopOutput.Size = New System.Drawing.Size(112, 16)
        Me.lblLoopOutput.TabIndex = 266
        Me.lblLoopOutput.Text = "Loop Output %:"
        '
        'lblProcessVariable
        '
        Me.lblProcessVariable.AutoSize = True
        Me.lblProcessVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessVariable.Location = New System.Drawing.Point(241, 54)
        Me.lblProcessVariable.Name = "lblProcessVariable"
        Me.lblProcessVariable.Size = New System.Drawing.Size(164, 16)
        Me.lblProcessVariable.TabIndex = 265
        Me.lblProcessVariable.Text = "Process Variable (Pv):"
        '
        'lblSensorA
        '
        Me.lblSensorA.AutoSize = True
        Me.lblSensorA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorA.Location = New System.Drawing.Point(55, 7)
        Me.lblSensorA.Name = "lblSensorA"
        Me.lblSensorA.Size = New System.Drawing.Size(131, 16)
        Me.lblSensorA.TabIndex = 264
        Me.lblSensorA.Text = "Sensor A:      (Tv):"
        '
        'lblLoopmA
        '
        Me.lblLoopmA.AutoSize = True
        Me.lblLoopmA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopmA.Location = New System.Drawing.Point(439, 54)
        Me.lblLoopmA.Name = "lblLoopmA"
        Me.lblLoopmA.Size = New System.Drawing.Size(73, 16)
        Me.lblLoopmA.TabIndex = 262
        Me.lblLoopmA.Text = "Loop mA:"
        '
        'mA_value
        '
        Me.mA_value.BackColor = System.Drawing.Color.AliceBlue
        Me.mA_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_value.ForeColor = System.Drawing.Color.Green
        Me.mA_value.Location = New System.Drawing.Point(442, 73)
        Me.mA_value.Name = "mA_value"
        Me.mA_value.ReadOnly = True
        Me.mA_value.Size = New System.Drawing.Size(150, 22)
        Me.mA_value.TabIndex = 261
        Me.mA_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Percent_out_value
        '
        Me.Percent_out_value.BackColor = System.Drawing.Color.AliceBlue
        Me.Percent_out_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Percent_out_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Percent_out_value.ForeColor = System.Drawing.Color.Green
        Me.Percent_out_value.Location = New System.Drawing.Point(442, 25)
        Me.Percent_out_value.Name = "Percent_out_value"
        Me.Percent_out_value.ReadOnly = True
        Me.Percent_out_value.Size = New System.Drawing.Size(150, 22)
        Me.Percent_out_value.TabIndex = 260
        Me.Percent_out_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PV_value
        '
        Me.PV_value.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_value.ForeColor = System.Drawing.Color.Red
        Me.PV_value.Location = New System.Drawing.Point(244, 73)
        Me.PV_value.Name = "PV_value"
        Me.PV_value.ReadOnly = True
        Me.PV_value.Size = New System.Drawing.Size(150, 22)
        Me.PV_value.TabIndex = 258
        Me.PV_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ambient_value
        '
        Me.ambient_value.BackColor = System.Drawing.Color.AliceBlue
        Me.ambient_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ambient_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ambient_value.ForeColor = System.Drawing.Color.Black
        Me.ambient_value.Location = New System.Drawing.Point(620, 27)
        Me.ambient_value.Name = "ambient_value"
        Me.ambient_value.ReadOnly = True
        Me.ambient_value.Size = New System.Drawing.Size(150, 22)
        Me.ambient_value.TabIndex = 257
        Me.ambient_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProfileIn
        '
        Me.ProfileIn.BackColor = System.Drawing.Color.AliceBlue
        Me.ProfileIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileIn.ForeColor = System.Drawing.Color.Blue
        Me.ProfileIn.Location = New System.Drawing.Point(244, 25)
        Me.ProfileIn.Name = "ProfileIn"
        Me.ProfileIn.ReadOnly = True
        Me.ProfileIn.Size = New System.Drawing.Size(150, 22)
        Me.ProfileIn.TabIndex = 256
        Me.ProfileIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAmbient
        '
        Me.lblAmbient.AutoSize = True
        Me.lblAmbient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbient.Location = New System.Drawing.Point(617, 7)
        Me.lblAmbient.Name = "lblAmbient"
        Me.lblAmbient.Size = New System.Drawing.Size(137, 16)
        Me.lblAmbient.TabIndex = 255
        Me.lblAmbient.Text = "Cold Junction (Sv):"
        '
        'lblPreProcess
        '
        Me.lblPreProcess.AutoSize = True
        Me.lblPreProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreProcess.Location = New System.Drawing.Point(241, 7)
        Me.lblPreProcess.Name = "lblPreProcess"
        Me.lblPreProcess.Size = New System.Drawing.Size(97, 16)
        Me.lblPreProcess.TabIndex = 254
        Me.lblPreProcess.Text = "Pre Process:"
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl.Controls.Add(Me.Sensor)
        Me.TabControl.Controls.Add(Me.ProcessScaling)
        Me.TabControl.Controls.Add(Me.Output)
        Me.TabControl.Controls.Add(Me.Diagnostics)
        Me.TabControl.Controls.Add(Me.DataLog)
        Me.TabControl.Controls.Add(Me.HartInfo)
        Me.TabControl.Controls.Add(Me.HartSpec)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabControl.Location = New System.Drawing.Point(4, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(954, 261)
        Me.TabControl.TabIndex = 293
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sensor.Controls.Add(Me.Panel1)
        Me.Sensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 28)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(946, 229)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Sensor"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.PanelSensorConfig)
        Me.Panel1.Controls.Add(Me.PanelSensorSelect)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 210)
        Me.Panel1.TabIndex = 317
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label61)
        Me.Panel12.Controls.Add(Me.lblSetPoint)
        Me.Panel12.Controls.Add(Me.Setpoint)
        Me.Panel12.Controls.Add(Me.PresetInput)
        Me.Panel12.Location = New System.Drawing.Point(6, 172)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(916, 32)
        Me.Panel12.TabIndex = 337
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(6, 6)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 16)
        Me.Label61.TabIndex = 336
        Me.Label61.Text = "Sensor Preset:"
        '
        'lblSetPoint
        '
        Me.lblSetPoint.AutoSize = True
        Me.lblSetPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetPoint.ForeColor = System.Drawing.Color.Black
        Me.lblSetPoint.Location = New System.Drawing.Point(122, 6)
        Me.lblSetPoint.Name = "lblSetPoint"
        Me.lblSetPoint.Size = New System.Drawing.Size(121, 16)
        Me.lblSetPoint.TabIndex = 330
        Me.lblSetPoint.Text = "Setpoint (Eng Unit):"
        '
        'Setpoint
        '
        Me.Setpoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Setpoint.DecimalPlaces = 2
        Me.Setpoint.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setpoint.ForeColor = System.Drawing.Color.Blue
        Me.Setpoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Setpoint.Location = New System.Drawing.Point(249, 6)
        Me.Setpoint.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.Setpoint.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.Setpoint.Name = "Setpoint"
        Me.Setpoint.Size = New System.Drawing.Size(126, 22)
        Me.Setpoint.TabIndex = 265
        Me.Setpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(387, 5)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PanelSensorConfig
        '
        Me.PanelSensorConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelSensorConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSensorConfig.Controls.Add(Me.butSenABurnLow)
        Me.PanelSensorConfig.Controls.Add(Me.butSenABurnHigh)
        Me.PanelSensorConfig.Controls.Add(Me.SensorA_Fail)
        Me.PanelSensorConfig.Controls.Add(Me.Panel_sensor_b)
        Me.PanelSensorConfig.Controls.Add(Me.SensorOffset)
        Me.PanelSensorConfig.Controls.Add(Me.SensorAFailLabel)
        Me.PanelSensorConfig.Controls.Add(Me.lblSenAOffset)
        Me.PanelSensorConfig.Font = New System.Drawing.Font("MS Reference Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSensorConfig.Location = New System.Drawing.Point(6, 121)
        Me.PanelSensorConfig.Name = "PanelSensorConfig"
        Me.PanelSensorConfig.Size = New System.Drawing.Size(916, 45)
        Me.PanelSensorConfig.TabIndex = 335
        '
        'butSenABurnLow
        '
        Me.butSenABurnLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenABurnLow.Location = New System.Drawing.Point(231, 15)
        Me.butSenABurnLow.Name = "butSenABurnLow"
        Me.butSenABurnLow.Size = New System.Drawing.Size(40, 25)
        Me.butSenABurnLow.TabIndex = 343
        Me.butSenABurnLow.Text = "Low"
        Me.butSenABurnLow.UseVisualStyleBackColor = True
        '
        'butSenABurnHigh
        '
        Me.butSenABurnHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenABurnHigh.Location = New System.Drawing.Point(272, 15)
        Me.butSenABurnHigh.Name = "butSenABurnHigh"
        Me.butSenABurnHigh.Size = New System.Drawing.Size(40, 25)
        Me.butSenABurnHigh.TabIndex = 342
        Me.butSenABurnHigh.Text = "High"
        Me.butSenABurnHigh.UseVisualStyleBackColor = True
        '
        'SensorA_Fail
        '
        Me.SensorA_Fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA_Fail.DecimalPlaces = 2
        Me.SensorA_Fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA_Fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorA_Fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorA_Fail.Location = New System.Drawing.Point(318, 18)
        Me.SensorA_Fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
