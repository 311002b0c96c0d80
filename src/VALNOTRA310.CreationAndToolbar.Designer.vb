Partial Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Creates the controls; their layout is in InitializeComponentPart2 to Part6.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadLiveData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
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
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset0_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal20_0mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4_0mA_1 = New System.Windows.Forms.Button()
        Me.Panel_USB_Connected_Data = New System.Windows.Forms.Panel()
        Me.PanelLiveData = New System.Windows.Forms.Panel()
        Me.lblSensorA = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbl_raw_sw = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lbl_raw_ohms = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lbl_raw_mV = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lbl_raw_TC_mV = New System.Windows.Forms.TextBox()
        Me.txtCal_200mV_B = New System.Windows.Forms.TextBox()
        Me.txtcal_0mV_B = New System.Windows.Forms.TextBox()
        Me.DataSet2 = New System.Data.DataSet()
        Me.lblTranaducerSerialNumber = New System.Windows.Forms.Label()
        Me.DataLog = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lblDataLog = New System.Windows.Forms.Label()
        Me.ClearLoggedData = New System.Windows.Forms.Button()
        Me.lblLogRate = New System.Windows.Forms.Label()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.ButtonReadLog = New System.Windows.Forms.Button()
        Me.Diagnostics = New System.Windows.Forms.TabPage()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.txtCalBy = New System.Windows.Forms.TextBox()
        Me.lblCalBy = New System.Windows.Forms.Label()
        Me.txtCalCertNumber = New System.Windows.Forms.TextBox()
        Me.lblCalCertNumber = New System.Windows.Forms.Label()
        Me.lblCalDate_1 = New System.Windows.Forms.Label()
        Me.lblHistoryUnits = New System.Windows.Forms.Label()
        Me.lblMinPvValue = New System.Windows.Forms.Label()
        Me.lblMaxPvValue = New System.Windows.Forms.Label()
        Me.TxtMaxPV = New System.Windows.Forms.TextBox()
        Me.TxtMinPV = New System.Windows.Forms.TextBox()
        Me.TxtOperationTime = New System.Windows.Forms.TextBox()
        Me.lblOperationFromCalibration = New System.Windows.Forms.Label()
        Me.lblOperationTimeFromManufacture = New System.Windows.Forms.Label()
        Me.lblOperationData = New System.Windows.Forms.Label()
        Me.TxtTotalOperationTime = New System.Windows.Forms.TextBox()
        Me.ButtonReadHistory = New System.Windows.Forms.Button()
        Me.HartSpec = New System.Windows.Forms.TabPage()
        Me.PanelHartInfo = New System.Windows.Forms.Panel()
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.WriteProtect = New System.Windows.Forms.CheckBox()
        Me.Output = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel_Loop_output = New System.Windows.Forms.Panel()
        Me.Panel_Loop_Range = New System.Windows.Forms.Panel()
        Me.mATrimLbl1 = New System.Windows.Forms.Label()
        Me.TrimOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.mATrimLbl2 = New System.Windows.Forms.Label()
        Me.TrimOutLow = New System.Windows.Forms.NumericUpDown()
        Me.lblDACTrim = New System.Windows.Forms.Label()
        Me.lblOutputCurrentLimits = New System.Windows.Forms.Label()
        Me.MinLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.lblLow = New System.Windows.Forms.Label()
        Me.lblHigh = New System.Windows.Forms.Label()
        Me.MaxLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.Panel_Loop_Preset = New System.Windows.Forms.Panel()
        Me.PresetOutputValue = New System.Windows.Forms.NumericUpDown()
        Me.PresetOutputcheckBox = New System.Windows.Forms.CheckBox()
        Me.lbl4to20mASignal = New System.Windows.Forms.Label()
        Me.lblLoopEnabled = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblRangeFor4to20mASpan = New System.Windows.Forms.Label()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.lblDampingProfileOut = New System.Windows.Forms.Label()
        Me.PVLow = New System.Windows.Forms.NumericUpDown()
        Me.lblHigh20mA = New System.Windows.Forms.Label()
        Me.PVHigh = New System.Windows.Forms.NumericUpDown()
        Me.lblLow4mA = New System.Windows.Forms.Label()
        Me.lblProfileOut = New System.Windows.Forms.Label()
        Me.lblPV_Out_Range_Units = New System.Windows.Forms.Label()
        Me.ProcessScaling = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.PanelScaling = New System.Windows.Forms.Panel()
        Me.lblTwoPointScale = New System.Windows.Forms.Label()
        Me.lblLowScalePoint = New System.Windows.Forms.Label()
        Me.lblHighScalePoint = New System.Windows.Forms.Label()
        Me.ProfileInHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileInLo = New System.Windows.Forms.NumericUpDown()
        Me.LblProfileInUnits = New System.Windows.Forms.Label()
        Me.lblsensorrange_profile = New System.Windows.Forms.Label()
        Me.DataGridChannel = New System.Windows.Forms.DataGridView()
        Me.PanelTempWizard = New System.Windows.Forms.Panel()
        Me.DegC2K = New System.Windows.Forms.Button()
        Me.DegC2DegR = New System.Windows.Forms.Button()
        Me.DegC2DegF = New System.Windows.Forms.Button()
        Me.LblTempWizard = New System.Windows.Forms.Label()
        Me.DegC2DegC = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown()
        Me.lblProcessVariable_1 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CboPVUnits = New System.Windows.Forms.ComboBox()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelSensorConfig = New System.Windows.Forms.Panel()
        Me.SensorA_Fail = New System.Windows.Forms.NumericUpDown()
        Me.Panel_sensor_b = New System.Windows.Forms.Panel()
        Me.lblSenBFail = New System.Windows.Forms.Label()
        Me.SensorB_fail = New System.Windows.Forms.NumericUpDown()
        Me.SensorOffset_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblSenBOffset = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.SensorAFailLabel = New System.Windows.Forms.Label()
        Me.lblSenAOffset = New System.Windows.Forms.Label()
        Me.PanelSensorSelect = New System.Windows.Forms.Panel()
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
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.ButtonResetOperationData = New System.Windows.Forms.Button()
        Me.lblCalibration = New System.Windows.Forms.Label()
        Me.ButtonResetCalDate = New System.Windows.Forms.Button()
        Me.LblCalDate = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblSetPoint = New System.Windows.Forms.Label()
        Me.Setpoint = New System.Windows.Forms.NumericUpDown()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.CboDataLogRate = New System.Windows.Forms.ComboBox()
        Me.TxtCal1000mV_B = New System.Windows.Forms.TextBox()
        Me.TxtCal1000mV_A = New System.Windows.Forms.TextBox()
        Me.ButtonCal1000mV = New System.Windows.Forms.Button()
        Me.lblTemperatureDiffScales = New System.Windows.Forms.Label()
        Me.DegC2DegRunit = New System.Windows.Forms.Button()
        Me.DegC2DegFunits = New System.Windows.Forms.Button()
        Me.LoadCal = New System.Windows.Forms.Button()
        Me.SaveCal = New System.Windows.Forms.Button()
        Me.SaveAllDataToPC = New System.Windows.Forms.Button()
        Me.LblInfoProcessRange = New System.Windows.Forms.Label()
        Me.Lbl_Profile_out_Range = New System.Windows.Forms.Label()
        Me.lblInfoProcessUnits = New System.Windows.Forms.Label()
        Me.Lbl_Profile_in_Range = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ScalieProfileOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOff = New System.Windows.Forms.RadioButton()
        Me.lblPreProcess_1 = New System.Windows.Forms.Label()
        Me.lblPVUnits = New System.Windows.Forms.Label()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.ID_0 = New System.Windows.Forms.TextBox()
        Me.SetID = New System.Windows.Forms.Button()
        Me.ID_1 = New System.Windows.Forms.TextBox()
        Me.ID_2 = New System.Windows.Forms.TextBox()
        Me.lblSerialNumber_1 = New System.Windows.Forms.NumericUpDown()
        Me.SetSerialNumber = New System.Windows.Forms.Button()
        Me.lblinfoIDset = New System.Windows.Forms.Label()
        Me.ResetTrim = New System.Windows.Forms.Button()
        Me.Trim20mA = New System.Windows.Forms.Button()
        Me.Trim4mA = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblExtendedDevStatus = New System.Windows.Forms.Label()
        Me.lblDeviceStatus = New System.Windows.Forms.Label()
        Me.NoPreAmblesResponce = New System.Windows.Forms.Label()
        Me.lblNoPreAmblesRepsonce = New System.Windows.Forms.Label()
        Me.lblLoopOff = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.lblBurnoutValues = New System.Windows.Forms.Label()
        Me.ConnectionDiagramButton = New System.Windows.Forms.Button()
        Me.Start_4mA_Trim = New System.Windows.Forms.Button()
        Me.Start_20mA_Trim = New System.Windows.Forms.Button()
        Me.HighTrimApplied = New System.Windows.Forms.Label()
        Me.LowTrimApplied = New System.Windows.Forms.Label()
        Me.lblUN_ID = New System.Windows.Forms.TextBox()
        Me.lblTransmitterId = New System.Windows.Forms.Label()
        Me.ResetCal = New System.Windows.Forms.Button()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.DevStaBit7Label = New System.Windows.Forms.Label()
        Me.DevStaBit7PicBox = New System.Windows.Forms.PictureBox()
        Me.DevStaBit6PicBox = New System.Windows.Forms.PictureBox()
        Me.DevStaBit6Label = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.DevStaBit0PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.DevStaBit1PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.DevStaBit2PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.DevStaBit3PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.DevStaBit4PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.DevStaBit5PicBox = New System.Windows.Forms.PictureBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblPVOutsideRange = New System.Windows.Forms.Label()
        Me.lblSVorTVOutsideRange = New System.Windows.Forms.Label()
        Me.lblmAOutputSaturated = New System.Windows.Forms.Label()
        Me.lblLoopFixed = New System.Windows.Forms.Label()
        Me.lblStatusAvailable = New System.Windows.Forms.Label()
        Me.lblColdStart = New System.Windows.Forms.Label()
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
        Me.butSenABurnLow = New System.Windows.Forms.Button()
        Me.butSenABurnHigh = New System.Windows.Forms.Button()
        Me.butSenBBurnLow = New System.Windows.Forms.Button()
        Me.butSenBBurnHigh = New System.Windows.Forms.Button()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ReadRefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonPlusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.lblAutoReadSeconds = New System.Windows.Forms.ToolStripLabel()
        Me.ButtonMiniusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.ButtonAutoRead = New System.Windows.Forms.ToolStripButton()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOhmsNote = New System.Windows.Forms.Label()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSlidewireWarning = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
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
        Me.lblLoopmA = New System.Windows.Forms.Label()
        Me.mA_value = New System.Windows.Forms.TextBox()
        Me.Percent_out_value = New System.Windows.Forms.TextBox()
        Me.PV_value = New System.Windows.Forms.TextBox()
        Me.ambient_value = New System.Windows.Forms.TextBox()
        Me.ProfileIn = New System.Windows.Forms.TextBox()
        Me.lblAmbient = New System.Windows.Forms.Label()
        Me.lblPreProcess = New System.Windows.Forms.Label()
        Me.CheckBoxNamur43 = New System.Windows.Forms.CheckBox()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel_USB_Connected_Data.SuspendLayout()
        Me.PanelLiveData.SuspendLayout()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataLog.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Diagnostics.SuspendLayout()
        Me.Panel17.SuspendLayout()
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
        Me.HartInfo.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.cboPollingAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FinalAssyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDateDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDateyear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDatemonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.lblSerialNumber_1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.ReadLiveData, Me.ToolStripSeparator11, Me.ButtonPlusSeconds, Me.lblAutoReadSeconds, Me.ButtonMiniusSeconds, Me.ButtonAutoRead, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.Help, Me.Warning, Me.ToolStripSeparator10, Me.Calibration, Me.ToolStripSeparator9, Me.ToolStripSeparator12})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 26)
        Me.ToolStrip1.TabIndex = 291
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = CType(resources.GetObject("ToolStripButtonWrite.Image"), System.Drawing.Image)
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configurati" & _
            "on to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = CType(resources.GetObject("ToolStripButtonRead.Image"), System.Drawing.Image)
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve confi" & _
            "guration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = CType(resources.GetObject("ToolStripButtonFileSave.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curr" & _
            "ent configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = CType(resources.GetObject("ToolStripButtonFileLoad.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configu" & _
            "ration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 26)
        '
        'ReadLiveData
        '
        Me.ReadLiveData.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ReadLiveData.Enabled = False
        Me.ReadLiveData.Image = CType(resources.GetObject("ReadLiveData.Image"), System.Drawing.Image)
        Me.ReadLiveData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadLiveData.Name = "ReadLiveData"
        Me.ReadLiveData.Size = New System.Drawing.Size(23, 23)
        Me.ReadLiveData.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process " & _
            "data from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(32, 23)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Te" & _
            "mporarily save the configuration."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temp" & _
            "orarily saved configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 26)
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.White
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = CType(resources.GetObject("Warning.Image"), System.Drawing.Image)
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 23)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out" & _
            " of sync."
        Me.Warning.Visible = False
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = CType(resources.GetObject("Help.Image"), System.Drawing.Image)
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 23)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains" & _
            " the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welco" & _
            "me screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.BackColor = System.Drawing.SystemColors.Control
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 23)
        Me.Calibration.Text = "CAL"
        '
        'PanelCal
        '
        Me.PanelCal.BackColor = System.Drawing.Color.White
        Me.PanelCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCal.Controls.Add(Me.ReadID)
        Me.PanelCal.Controls.Add(Me.ResetCal)
        Me.PanelCal.Controls.Add(Me.lblinfoIDset)
        Me.PanelCal.Controls.Add(Me.ID_1)
        Me.PanelCal.Controls.Add(Me.ID_2)
        Me.PanelCal.Controls.Add(Me.ID_0)
        Me.PanelCal.Controls.Add(Me.SetID)
        Me.PanelCal.Controls.Add(Me.LoadCal)
        Me.PanelCal.Controls.Add(Me.SaveCal)
        Me.PanelCal.Controls.Add(Me.Panel6)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(8, 466)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(946, 191)
        Me.PanelCal.TabIndex = 292
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(572, 4)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(85, 25)
        Me.ExitCal.TabIndex = 235
        Me.ExitCal.Text = "Exit"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lbl_raw_TC_mV)
        Me.Panel6.Controls.Add(Me.lbl_raw_mV)
        Me.Panel6.Controls.Add(Me.Label66)
        Me.Panel6.Controls.Add(Me.Label65)
        Me.Panel6.Controls.Add(Me.lbl_raw_sw)
        Me.Panel6.Controls.Add(Me.Label64)
        Me.Panel6.Controls.Add(Me.ExitCal)
        Me.Panel6.Controls.Add(Me.lbl_raw_ohms)
        Me.Panel6.Controls.Add(Me.Label63)
        Me.Panel6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(272, 149)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(663, 33)
        Me.Panel6.TabIndex = 236
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(306, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(47, 16)
        Me.Label65.TabIndex = 261
        Me.Label65.Text = "Ohms"
        '
        'lbl_raw_sw
        '
        Me.lbl_raw_sw.BackColor = System.Drawing.Color.White
        Me.lbl_raw_sw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_sw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_sw.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_sw.Location = New System.Drawing.Point(487, 6)
        Me.lbl_raw_sw.Name = "lbl_raw_sw"
        Me.lbl_raw_sw.ReadOnly = True
        Me.lbl_raw_sw.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_sw.TabIndex = 260
        Me.lbl_raw_sw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(159, 8)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 16)
        Me.Label64.TabIndex = 259
        Me.Label64.Text = " mV B"
        '
        'lbl_raw_ohms
        '
        Me.lbl_raw_ohms.BackColor = System.Drawing.Color.LavenderBlush
        Me.lbl_raw_ohms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_ohms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_ohms.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_ohms.Location = New System.Drawing.Point(359, 6)
        Me.lbl_raw_ohms.Name = "lbl_raw_ohms"
        Me.lbl_raw_ohms.ReadOnly = True
        Me.lbl_raw_ohms.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_ohms.TabIndex = 258
        Me.lbl_raw_ohms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_raw_mV
        '
        Me.lbl_raw_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_mV.Location = New System.Drawing.Point(213, 6)
        Me.lbl_raw_mV.Name = "lbl_raw_mV"
        Me.lbl_raw_mV.ReadOnly = True
        Me.lbl_raw_mV.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_mV.TabIndex = 257
        Me.lbl_raw_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(10, 8)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 16)
        Me.Label66.TabIndex = 263
        Me.Label66.Text = "mV A"
        '
        'lbl_raw_TC_mV
        '
        Me.lbl_raw_TC_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_TC_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_TC_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_TC_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_TC_mV.Location = New System.Drawing.Point(60, 6)
        Me.lbl_raw_TC_mV.Name = "lbl_raw_TC_mV"
        Me.lbl_raw_TC_mV.ReadOnly = True
        Me.lbl_raw_TC_mV.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_TC_mV.TabIndex = 262
        Me.lbl_raw_TC_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LoadCal
        '
        Me.LoadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.LoadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCal.ForeColor = System.Drawing.Color.Black
        Me.LoadCal.Location = New System.Drawing.Point(736, 91)
        Me.LoadCal.Name = "LoadCal"
        Me.LoadCal.Size = New System.Drawing.Size(85, 25)
        Me.LoadCal.TabIndex = 238
        Me.LoadCal.Text = "Load Cal"
        Me.LoadCal.UseVisualStyleBackColor = False
        '
        'SaveCal
        '
        Me.SaveCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SaveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveCal.ForeColor = System.Drawing.Color.Black
        Me.SaveCal.Location = New System.Drawing.Point(636, 91)
        Me.SaveCal.Name = "SaveCal"
        Me.SaveCal.Size = New System.Drawing.Size(85, 25)
        Me.SaveCal.TabIndex = 237
        Me.SaveCal.Text = "Save Cal"
        Me.SaveCal.UseVisualStyleBackColor = False
        '
        'ID_0
        '
        Me.ID_0.BackColor = System.Drawing.Color.White
        Me.ID_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_0.ForeColor = System.Drawing.Color.Blue
        Me.ID_0.Location = New System.Drawing.Point(146, 148)
        Me.ID_0.Name = "ID_0"
        Me.ID_0.ReadOnly = True
        Me.ID_0.Size = New System.Drawing.Size(29, 22)
        Me.ID_0.TabIndex = 263
        Me.ID_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetID
        '
        Me.SetID.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SetID.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetID.ForeColor = System.Drawing.Color.Black
        Me.SetID.Location = New System.Drawing.Point(4, 147)
        Me.SetID.Name = "SetID"
        Me.SetID.Size = New System.Drawing.Size(66, 25)
        Me.SetID.TabIndex = 239
        Me.SetID.Text = "Set ID"
        Me.SetID.UseVisualStyleBackColor = False
        '
        'ID_1
        '
        Me.ID_1.BackColor = System.Drawing.Color.White
        Me.ID_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_1.ForeColor = System.Drawing.Color.Blue
        Me.ID_1.Location = New System.Drawing.Point(111, 149)
        Me.ID_1.Name = "ID_1"
        Me.ID_1.ReadOnly = True
        Me.ID_1.Size = New System.Drawing.Size(29, 22)
        Me.ID_1.TabIndex = 265
        Me.ID_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ID_2
        '
        Me.ID_2.BackColor = System.Drawing.Color.White
        Me.ID_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_2.ForeColor = System.Drawing.Color.Blue
        Me.ID_2.Location = New System.Drawing.Point(76, 149)
        Me.ID_2.Name = "ID_2"
        Me.ID_2.ReadOnly = True
        Me.ID_2.Size = New System.Drawing.Size(29, 22)
        Me.ID_2.TabIndex = 264
        Me.ID_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblinfoIDset
        '
        Me.lblinfoIDset.AutoSize = True
        Me.lblinfoIDset.Location = New System.Drawing.Point(5, 174)
        Me.lblinfoIDset.Name = "lblinfoIDset"
        Me.lblinfoIDset.Size = New System.Drawing.Size(192, 13)
        Me.lblinfoIDset.TabIndex = 266
        Me.lblinfoIDset.Text = "NOTE:- Cycle power to fully activate ID"
        '
        'ResetCal
        '
        Me.ResetCal.BackColor = System.Drawing.Color.LemonChiffon
        Me.ResetCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCal.ForeColor = System.Drawing.Color.Black
        Me.ResetCal.Location = New System.Drawing.Point(501, 91)
        Me.ResetCal.Name = "ResetCal"
        Me.ResetCal.Size = New System.Drawing.Size(122, 25)
        Me.ResetCal.TabIndex = 267
        Me.ResetCal.Text = "Reset Cal"
        Me.ResetCal.UseVisualStyleBackColor = False
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ReadID.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.ForeColor = System.Drawing.Color.Black
        Me.ReadID.Location = New System.Drawing.Point(181, 146)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(85, 25)
        Me.ReadID.TabIndex = 268
        Me.ReadID.Text = "Read ID"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 26)
        '
        'ReadRefreshTimer
        '
        Me.ReadRefreshTimer.Interval = 500
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 26)
        '
        'ButtonPlusSeconds
        '
        Me.ButtonPlusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonPlusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonPlusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonPlusSeconds.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPlusSeconds.Image = CType(resources.GetObject("ButtonPlusSeconds.Image"), System.Drawing.Image)
        Me.ButtonPlusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonPlusSeconds.Name = "ButtonPlusSeconds"
        Me.ButtonPlusSeconds.Size = New System.Drawing.Size(24, 23)
        Me.ButtonPlusSeconds.Text = "+"
        '
        'lblAutoReadSeconds
        '
        Me.lblAutoReadSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblAutoReadSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAutoReadSeconds.Name = "lblAutoReadSeconds"
        Me.lblAutoReadSeconds.Size = New System.Drawing.Size(64, 23)
        Me.lblAutoReadSeconds.Text = "0 Seconds"
        '
        'ButtonMiniusSeconds
        '
        Me.ButtonMiniusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonMiniusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonMiniusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonMiniusSeconds.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMiniusSeconds.Image = CType(resources.GetObject("ButtonMiniusSeconds.Image"), System.Drawing.Image)
        Me.ButtonMiniusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonMiniusSeconds.Name = "ButtonMiniusSeconds"
        Me.ButtonMiniusSeconds.Size = New System.Drawing.Size(23, 23)
        Me.ButtonMiniusSeconds.Text = "-"
        '
        'ButtonAutoRead
        '
        Me.ButtonAutoRead.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonAutoRead.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonAutoRead.Image = Global.SysaRex.My.Resources.Resources.player4
        Me.ButtonAutoRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonAutoRead.Name = "ButtonAutoRead"
        Me.ButtonAutoRead.Size = New System.Drawing.Size(85, 23)
        Me.ButtonAutoRead.Text = "Auto Read"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
