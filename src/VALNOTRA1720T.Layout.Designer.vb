Partial Class VALNOTRA1720T

    ' Plain layout: every control the class declares, placed and sized as in VALNOTRA1720A/VALNOTRA1750 where
    ' those forms have the same control, otherwise in rows inside its panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UpDownOut2Low = New System.Windows.Forms.NumericUpDown()
        Me.lblToSigOut_2 = New System.Windows.Forms.Label()
        Me.UpDownOut2High = New System.Windows.Forms.NumericUpDown()
        Me.lblToSigOut_1 = New System.Windows.Forms.Label()
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown()
        Me.RadButtIn1TC = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1RTD = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelmA1 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadButtOut2Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut2mA = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.CJ_1 = New System.Windows.Forms.Label()
        Me.lblProcessID1 = New System.Windows.Forms.Label()
        Me.SaveMem = New System.Windows.Forms.ToolStripButton()
        Me.RecallMem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown()
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TempIn_1 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.ExitForm = New System.Windows.Forms.ToolStripButton()
        Me.ValueLoadComCH1 = New System.Windows.Forms.NumericUpDown()
        Me.ValueLoadComCH2 = New System.Windows.Forms.NumericUpDown()
        Me.lblLoadCompCH1 = New System.Windows.Forms.Label()
        Me.lblLoadCompCH2 = New System.Windows.Forms.Label()
        Me.cboTcSelect_1 = New System.Windows.Forms.ComboBox()
        Me.CboRtdSelect_1 = New System.Windows.Forms.ComboBox()
        Me.cboTCSelect_2 = New System.Windows.Forms.ComboBox()
        Me.cboRtdSelect_2 = New System.Windows.Forms.ComboBox()
        Me.offsetC_1 = New System.Windows.Forms.Label()
        Me.offsetf_1 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH1degF = New System.Windows.Forms.NumericUpDown()
        Me.LabelOffset_1 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH1degC = New System.Windows.Forms.NumericUpDown()
        Me.offsetC_2 = New System.Windows.Forms.Label()
        Me.offsetF_2 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH2degF = New System.Windows.Forms.NumericUpDown()
        Me.LabelOffset_2 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH2degC = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH1Input = New System.Windows.Forms.CheckBox()
        Me.PresetCH1InputF = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH1InputC = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH2InputF = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH2InputC = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH2Input = New System.Windows.Forms.CheckBox()
        Me.panelCH1Output = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TempOut_1 = New System.Windows.Forms.Label()
        Me.Perout_1 = New System.Windows.Forms.Label()
        Me.SignalOut_1 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.FixedOutputSignal_1 = New System.Windows.Forms.NumericUpDown()
        Me.PresetFixedOut_1 = New System.Windows.Forms.CheckBox()
        Me.FixedOutputSignal_2 = New System.Windows.Forms.NumericUpDown()
        Me.PresetFixedOut_2 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panelch1Source = New System.Windows.Forms.Panel()
        Me.cboOut1Source = New System.Windows.Forms.ComboBox()
        Me.lblCH1SensorRange = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panelch2Source = New System.Windows.Forms.Panel()
        Me.lblCH2SensorRange = New System.Windows.Forms.Label()
        Me.cboOut2Source = New System.Windows.Forms.ComboBox()
        Me.PanelCH1OutputRange = New System.Windows.Forms.Panel()
        Me.PanelCH2OutputRange = New System.Windows.Forms.Panel()
        Me.ProcessOut1degChigh = New System.Windows.Forms.NumericUpDown()
        Me.lblCOut_1 = New System.Windows.Forms.Label()
        Me.ProcessOut1degClow = New System.Windows.Forms.NumericUpDown()
        Me.lblto_1 = New System.Windows.Forms.Label()
        Me.ProcessOut1degFlow = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut1degFhigh = New System.Windows.Forms.NumericUpDown()
        Me.lblFOut_1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblto_2 = New System.Windows.Forms.Label()
        Me.ProcessOut2DegCLow = New System.Windows.Forms.NumericUpDown()
        Me.lblFOut_2 = New System.Windows.Forms.Label()
        Me.ProcessOut2degChigh = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut2degFhigh = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut2degFlow = New System.Windows.Forms.NumericUpDown()
        Me.lblCOut_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTagNumber2 = New System.Windows.Forms.TextBox()
        Me.DropDownMenuFile = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SaveDeviceToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteFileToDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetSelected = New System.Windows.Forms.ToolStripLabel()
        Me.PanelCalibration = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt100RCal_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal_100R = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt0mVCal_1 = New System.Windows.Forms.TextBox()
        Me.txt500RCal_1 = New System.Windows.Forms.TextBox()
        Me.txt200mVCal_1 = New System.Windows.Forms.TextBox()
        Me.Button_0mV = New System.Windows.Forms.Button()
        Me.ButtonCal_300R = New System.Windows.Forms.Button()
        Me.ButtonCal_200mV = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txt100RCal_2 = New System.Windows.Forms.TextBox()
        Me.ButtonCal_100R_2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt0mVCalData_2 = New System.Windows.Forms.TextBox()
        Me.txt500RCalData_2 = New System.Windows.Forms.TextBox()
        Me.txt200mVCalData_2 = New System.Windows.Forms.TextBox()
        Me.ButtonCal_0mV_2 = New System.Windows.Forms.Button()
        Me.ButtonCal_300R_2 = New System.Windows.Forms.Button()
        Me.ButtonCal_200mV_2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_10_0V_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal10_0V_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset10_0VOut = New System.Windows.Forms.Button()
        Me.ButtonCal20mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset20mAOut = New System.Windows.Forms.Button()
        Me.ButtonCal0_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset0_5mAOut = New System.Windows.Forms.Button()
        Me.ButtonCalmV_In = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.ButtonPressSet10VoutCH2 = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ButtonPresSet20mAOutCh2 = New System.Windows.Forms.Button()
        Me.txtCalSample_2 = New System.Windows.Forms.TextBox()
        Me.ButtonPress2mAOutCH2 = New System.Windows.Forms.Button()
        Me.TxtCalData_10_0V_2 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_19_5mA_2 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_2 = New System.Windows.Forms.TextBox()
        Me.ButtonCal10_0V_2 = New System.Windows.Forms.Button()
        Me.ButtonCal20mA_2 = New System.Windows.Forms.Button()
        Me.ButtonCal0_5mA_2 = New System.Windows.Forms.Button()
        Me.ButtonCalResistanceIn = New System.Windows.Forms.Button()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ElecSignal_1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Elec_Signal_2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSW_100 = New System.Windows.Forms.TextBox()
        Me.Button_SW100 = New System.Windows.Forms.Button()
        Me.txt_SW_0 = New System.Windows.Forms.TextBox()
        Me.Button_SW_0 = New System.Windows.Forms.Button()
        Me.txtSW2_100 = New System.Windows.Forms.TextBox()
        Me.txtSW2_0 = New System.Windows.Forms.TextBox()
        Me.ButtonSW2_100 = New System.Windows.Forms.Button()
        Me.ButtonSW2_0 = New System.Windows.Forms.Button()
        Me.ButtonCalSW = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.CH1InputData = New System.Windows.Forms.Panel()
        Me.CH2InputData = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.TempOut_2 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TempIn_2 = New System.Windows.Forms.Label()
        Me.lblProcessID2 = New System.Windows.Forms.Label()
        Me.CJ_2 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.SignalOut_2 = New System.Windows.Forms.Label()
        Me.PerOut_2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LoadCalFromHex = New System.Windows.Forms.Button()
        Me.saveCalToHex = New System.Windows.Forms.Button()
        Me.ModelCode = New System.Windows.Forms.Panel()
        Me.SerialNumberVar = New System.Windows.Forms.NumericUpDown()
        Me.SerialNumber = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblModelCode = New System.Windows.Forms.Label()
        Me.HardwareVersion = New System.Windows.Forms.Label()
        Me.ReadInfo = New System.Windows.Forms.Button()
        Me.SetCalDate = New System.Windows.Forms.Button()
        Me.SetSerialNumber = New System.Windows.Forms.Button()
        Me.lblCalDate = New System.Windows.Forms.Label()
        Me.lblSoftwareNumber = New System.Windows.Forms.Label()
        Me.lblModelName = New System.Windows.Forms.Label()
        Me.SoftwareVersion = New System.Windows.Forms.Label()
        Me.lblInfofall_1 = New System.Windows.Forms.Label()
        Me.Damp_Fall_1 = New System.Windows.Forms.NumericUpDown()
        Me.lblInfoRise_1 = New System.Windows.Forms.Label()
        Me.Damp_Rise_1 = New System.Windows.Forms.NumericUpDown()
        Me.lblInfofall_2 = New System.Windows.Forms.Label()
        Me.Damp_Fall_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblInfoRise_2 = New System.Windows.Forms.Label()
        Me.Damp_rise_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblInfoDamp_1 = New System.Windows.Forms.Label()
        Me.lblInfoDamp_2 = New System.Windows.Forms.Label()
        Me.PanelSensorFail_1 = New System.Windows.Forms.Panel()
        Me.RadioButtonFailLow_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFailHigh_1 = New System.Windows.Forms.RadioButton()
        Me.PanelSensorFail_2 = New System.Windows.Forms.Panel()
        Me.RadioButtonFailLow_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFailHigh_2 = New System.Windows.Forms.RadioButton()
        Me.lbl_setpoint_preset_info_1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_setpoint_preset_info_2 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblDevicePowered = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.RadButtIn2RTD = New System.Windows.Forms.RadioButton()
        Me.RadButtIn2TC = New System.Windows.Forms.RadioButton()
        Me.ButtonCal10mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset10mAOut = New System.Windows.Forms.Button()
        Me.TxtCalData_10mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_10mA_2 = New System.Windows.Forms.TextBox()
        Me.ButtonCal10mA_2 = New System.Windows.Forms.Button()
        Me.ButtonPreset10mAOut_2 = New System.Windows.Forms.Button()
        Me.User_default = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonWrite, Me.ButtonRead, Me.READPROCESS, Me.SaveMem, Me.RecallMem, Me.ToolStripButtonScan, Me.ToolStripButtonHelp, Me.ToolStripWarning, Me.ExitForm, Me.DropDownMenuFile, Me.PresetSelected, Me.Calibration, Me.User_default, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.ToolStripSeparator3})
        Me.DropDownMenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDeviceToFileToolStripMenuItem, Me.WriteFileToDeviceToolStripMenuItem})
        Me.ButtonWrite.Name = "ButtonWrite"
        Me.ButtonWrite.Text = "Write"
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Text = "Read"
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Text = "READPROCESS"
        Me.SaveMem.Name = "SaveMem"
        Me.SaveMem.Text = "Save Mem"
        Me.RecallMem.Name = "RecallMem"
        Me.RecallMem.Text = "M"
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonHelp.Name = "ToolStripButtonHelp"
        Me.ToolStripButtonHelp.Text = "? HELP"
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Text = "Warning"
        Me.ExitForm.Name = "ExitForm"
        Me.ExitForm.Text = "Exit Form"
        Me.DropDownMenuFile.Name = "DropDownMenuFile"
        Me.DropDownMenuFile.Text = "Drop Down Menu File"
        Me.PresetSelected.Name = "PresetSelected"
        Me.PresetSelected.Text = "Preset Selected"
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Text = "CAL"
        Me.User_default.Name = "User_default"
        Me.User_default.Text = "User default"
        Me.SaveDeviceToFileToolStripMenuItem.Name = "SaveDeviceToFileToolStripMenuItem"
        Me.SaveDeviceToFileToolStripMenuItem.Text = "Save"
        Me.WriteFileToDeviceToolStripMenuItem.Name = "WriteFileToDeviceToolStripMenuItem"
        Me.WriteFileToDeviceToolStripMenuItem.Text = "Load"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(0, 1)
        Me.Label2.Size = New System.Drawing.Size(49, 18)
        Me.Label2.Text = "CH1 In"
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(0, 1)
        Me.Label9.Size = New System.Drawing.Size(74, 17)
        Me.Label9.Text = "CH2 In"
        Me.UpDownOut2Low.Name = "UpDownOut2Low"
        Me.UpDownOut2Low.Location = New System.Drawing.Point(70, 93)
        Me.UpDownOut2Low.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut2Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut2Low.DecimalPlaces = 3
        Me.UpDownOut2Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.lblToSigOut_2.Name = "lblToSigOut_2"
        Me.lblToSigOut_2.Location = New System.Drawing.Point(147, 95)
        Me.lblToSigOut_2.Size = New System.Drawing.Size(22, 18)
        Me.lblToSigOut_2.Text = "To"
        Me.UpDownOut2High.Name = "UpDownOut2High"
        Me.UpDownOut2High.Location = New System.Drawing.Point(175, 93)
        Me.UpDownOut2High.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut2High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut2High.DecimalPlaces = 3
        Me.UpDownOut2High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        Me.lblToSigOut_1.Name = "lblToSigOut_1"
        Me.lblToSigOut_1.Location = New System.Drawing.Point(147, 95)
        Me.lblToSigOut_1.Size = New System.Drawing.Size(22, 18)
        Me.lblToSigOut_1.Text = "To"
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Location = New System.Drawing.Point(175, 93)
        Me.UpDownOut1High.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut1High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut1High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        Me.RadButtIn1TC.Name = "RadButtIn1TC"
        Me.RadButtIn1TC.Location = New System.Drawing.Point(3, 28)
        Me.RadButtIn1TC.Size = New System.Drawing.Size(40, 20)
        Me.RadButtIn1TC.Text = "TC"
        Me.RadButtIn1RTD.Name = "RadButtIn1RTD"
        Me.RadButtIn1RTD.Location = New System.Drawing.Point(3, 5)
        Me.RadButtIn1RTD.Size = New System.Drawing.Size(47, 20)
        Me.RadButtIn1RTD.Text = "RTD"
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(237, 3)
        Me.Panel1.Size = New System.Drawing.Size(294, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(821, 1)
        Me.Panel2.Size = New System.Drawing.Size(146, 57)
        Me.panelmA1.Name = "panelmA1"
        Me.panelmA1.Location = New System.Drawing.Point(535, 3)
        Me.panelmA1.Size = New System.Drawing.Size(278, 54)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Location = New System.Drawing.Point(10, 88)
        Me.Panel5.Size = New System.Drawing.Size(49, 47)
        Me.RadButtOut2Volts.Name = "RadButtOut2Volts"
        Me.RadButtOut2Volts.Location = New System.Drawing.Point(5, 25)
        Me.RadButtOut2Volts.Size = New System.Drawing.Size(34, 22)
        Me.RadButtOut2Volts.Text = "V"
        Me.RadButtOut2mA.Name = "RadButtOut2mA"
        Me.RadButtOut2mA.Location = New System.Drawing.Point(5, 6)
        Me.RadButtOut2mA.Size = New System.Drawing.Size(44, 22)
        Me.RadButtOut2mA.Text = "mA"
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Location = New System.Drawing.Point(7, 93)
        Me.Panel6.Size = New System.Drawing.Size(55, 51)
        Me.RadButtOut1Volts.Name = "RadButtOut1Volts"
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(7, 26)
        Me.RadButtOut1Volts.Size = New System.Drawing.Size(34, 22)
        Me.RadButtOut1Volts.Text = "V"
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Location = New System.Drawing.Point(7, 2)
        Me.RadButtOut1mA.Size = New System.Drawing.Size(44, 22)
        Me.RadButtOut1mA.Text = "mA"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CJ_1.Name = "CJ_1"
        Me.CJ_1.Location = New System.Drawing.Point(8, 30)
        Me.lblProcessID1.Name = "lblProcessID1"
        Me.lblProcessID1.Location = New System.Drawing.Point(158, 30)
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Location = New System.Drawing.Point(70, 93)
        Me.upDownOut1Low.Size = New System.Drawing.Size(70, 21)
        Me.upDownOut1Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.upDownOut1Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Size = New System.Drawing.Size(71, 18)
        Me.Label14.Text = "CH2 Sensor"
        Me.TempIn_1.Name = "TempIn_1"
        Me.TempIn_1.Location = New System.Drawing.Point(308, 30)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Location = New System.Drawing.Point(819, 3)
        Me.PanelMonitor.Size = New System.Drawing.Size(146, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(6, 29)
        Me.Label11.Size = New System.Drawing.Size(82, 21)
        Me.Label11.Text = "Profile B Out"
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Location = New System.Drawing.Point(77, 1)
        Me.ScanRate.Size = New System.Drawing.Size(58, 20)
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Increment = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Location = New System.Drawing.Point(91, 27)
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.Text = "Screen"
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Location = New System.Drawing.Point(91, 26)
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 22)
        Me.ButtonHalt.Text = "Halt"
        Me.ValueLoadComCH1.Name = "ValueLoadComCH1"
        Me.ValueLoadComCH1.Location = New System.Drawing.Point(336, 93)
        Me.ValueLoadComCH1.Size = New System.Drawing.Size(87, 21)
        Me.ValueLoadComCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ValueLoadComCH1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH1.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH2.Name = "ValueLoadComCH2"
        Me.ValueLoadComCH2.Location = New System.Drawing.Point(334, 93)
        Me.ValueLoadComCH2.Size = New System.Drawing.Size(88, 21)
        Me.ValueLoadComCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ValueLoadComCH2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH2.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.lblLoadCompCH1.Name = "lblLoadCompCH1"
        Me.lblLoadCompCH1.Location = New System.Drawing.Point(261, 94)
        Me.lblLoadCompCH1.Size = New System.Drawing.Size(69, 18)
        Me.lblLoadCompCH1.Text = "Load in KΩ"
        Me.lblLoadCompCH2.Name = "lblLoadCompCH2"
        Me.lblLoadCompCH2.Location = New System.Drawing.Point(261, 95)
        Me.lblLoadCompCH2.Size = New System.Drawing.Size(69, 18)
        Me.lblLoadCompCH2.Text = "Load in KΩ"
        Me.cboTcSelect_1.Name = "cboTcSelect_1"
        Me.cboTcSelect_1.Location = New System.Drawing.Point(77, 20)
        Me.cboTcSelect_1.Size = New System.Drawing.Size(144, 26)
        Me.cboTcSelect_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTcSelect_1.Items.AddRange(New Object() {" K", " T", " J", " N", " E", " R", " S", " L", " B", " C (W5)", " D (W3)", " G(W)", " U", " mV"})
        Me.CboRtdSelect_1.Name = "CboRtdSelect_1"
        Me.CboRtdSelect_1.Location = New System.Drawing.Point(77, 20)
        Me.CboRtdSelect_1.Size = New System.Drawing.Size(144, 26)
        Me.CboRtdSelect_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRtdSelect_1.Items.AddRange(New Object() {" Pt100_003851", " Pt100_00391 ", " Pt100_00392 ", " Pt100_00393", " Ni100  DIN", " Ni120 ", " Cu100", " Cu53"})
        Me.cboTCSelect_2.Name = "cboTCSelect_2"
        Me.cboTCSelect_2.Location = New System.Drawing.Point(77, 20)
        Me.cboTCSelect_2.Size = New System.Drawing.Size(146, 26)
        Me.cboTCSelect_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTCSelect_2.Items.AddRange(New Object() {" K", " T", " J", " N", " E", " R", " S", " L", " B", " C (W5)", " D (W3)", " G(W)", " U", " mV"})
        Me.cboRtdSelect_2.Name = "cboRtdSelect_2"
        Me.cboRtdSelect_2.Location = New System.Drawing.Point(77, 20)
        Me.cboRtdSelect_2.Size = New System.Drawing.Size(146, 26)
        Me.cboRtdSelect_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRtdSelect_2.Items.AddRange(New Object() {" Pt100_003851", " Pt100_00391 ", " Pt100_00392 ", " Pt100_00393", " Ni100  DIN", " Ni120 ", " Cu100", " Cu53"})
        Me.offsetC_1.Name = "offsetC_1"
        Me.offsetC_1.Location = New System.Drawing.Point(458, 30)
        Me.offsetf_1.Name = "offsetf_1"
        Me.offsetf_1.Location = New System.Drawing.Point(608, 30)
        Me.SensorOffsetCH1degF.Name = "SensorOffsetCH1degF"
        Me.SensorOffsetCH1degF.Location = New System.Drawing.Point(8, 58)
        Me.SensorOffsetCH1degF.Minimum = -100000
        Me.SensorOffsetCH1degF.Maximum = 100000
        Me.LabelOffset_1.Name = "LabelOffset_1"
        Me.LabelOffset_1.Location = New System.Drawing.Point(91, 74)
        Me.LabelOffset_1.Size = New System.Drawing.Size(45, 20)
        Me.LabelOffset_1.Text = "Offset"
        Me.SensorOffsetCH1degC.Name = "SensorOffsetCH1degC"
        Me.SensorOffsetCH1degC.Location = New System.Drawing.Point(151, 72)
        Me.SensorOffsetCH1degC.Size = New System.Drawing.Size(70, 21)
        Me.SensorOffsetCH1degC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorOffsetCH1degC.DecimalPlaces = 2
        Me.SensorOffsetCH1degC.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffsetCH1degC.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.offsetC_2.Name = "offsetC_2"
        Me.offsetC_2.Location = New System.Drawing.Point(158, 58)
        Me.offsetF_2.Name = "offsetF_2"
        Me.offsetF_2.Location = New System.Drawing.Point(308, 58)
        Me.SensorOffsetCH2degF.Name = "SensorOffsetCH2degF"
        Me.SensorOffsetCH2degF.Location = New System.Drawing.Point(458, 58)
        Me.SensorOffsetCH2degF.Minimum = -100000
        Me.SensorOffsetCH2degF.Maximum = 100000
        Me.LabelOffset_2.Name = "LabelOffset_2"
        Me.LabelOffset_2.Location = New System.Drawing.Point(92, 74)
        Me.LabelOffset_2.Size = New System.Drawing.Size(46, 20)
        Me.LabelOffset_2.Text = "Offset"
        Me.SensorOffsetCH2degC.Name = "SensorOffsetCH2degC"
        Me.SensorOffsetCH2degC.Location = New System.Drawing.Point(151, 72)
        Me.SensorOffsetCH2degC.Size = New System.Drawing.Size(70, 21)
        Me.SensorOffsetCH2degC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorOffsetCH2degC.DecimalPlaces = 2
        Me.SensorOffsetCH2degC.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffsetCH2degC.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PresetCH1Input.Name = "PresetCH1Input"
        Me.PresetCH1Input.Location = New System.Drawing.Point(13, 144)
        Me.PresetCH1Input.Size = New System.Drawing.Size(103, 22)
        Me.PresetCH1Input.Text = "Preset to SP1"
        Me.PresetCH1InputF.Name = "PresetCH1InputF"
        Me.PresetCH1InputF.Location = New System.Drawing.Point(608, 58)
        Me.PresetCH1InputF.Minimum = -100000
        Me.PresetCH1InputF.Maximum = 100000
        Me.PresetCH1InputC.Name = "PresetCH1InputC"
        Me.PresetCH1InputC.Location = New System.Drawing.Point(114, 121)
        Me.PresetCH1InputC.Size = New System.Drawing.Size(107, 21)
        Me.PresetCH1InputC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PresetCH1InputC.DecimalPlaces = 2
        Me.PresetCH1InputC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.PresetCH1InputC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.PresetCH2InputF.Name = "PresetCH2InputF"
        Me.PresetCH2InputF.Location = New System.Drawing.Point(8, 86)
        Me.PresetCH2InputF.Minimum = -100000
        Me.PresetCH2InputF.Maximum = 100000
        Me.PresetCH2InputC.Name = "PresetCH2InputC"
        Me.PresetCH2InputC.Location = New System.Drawing.Point(114, 122)
        Me.PresetCH2InputC.Size = New System.Drawing.Size(107, 21)
        Me.PresetCH2InputC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PresetCH2InputC.DecimalPlaces = 2
        Me.PresetCH2InputC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.PresetCH2InputC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.PresetCH2Input.Name = "PresetCH2Input"
        Me.PresetCH2Input.Location = New System.Drawing.Point(13, 144)
        Me.PresetCH2Input.Size = New System.Drawing.Size(103, 22)
        Me.PresetCH2Input.Text = "Preset to SP2"
        Me.panelCH1Output.Name = "panelCH1Output"
        Me.panelCH1Output.Location = New System.Drawing.Point(537, 29)
        Me.panelCH1Output.Size = New System.Drawing.Size(430, 178)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Location = New System.Drawing.Point(537, 277)
        Me.Panel7.Size = New System.Drawing.Size(430, 178)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(18, 38)
        Me.Label33.Size = New System.Drawing.Size(31, 18)
        Me.Label33.Text = "Seg."
        Me.TempOut_1.Name = "TempOut_1"
        Me.TempOut_1.Location = New System.Drawing.Point(158, 86)
        Me.Perout_1.Name = "Perout_1"
        Me.Perout_1.Location = New System.Drawing.Point(308, 86)
        Me.SignalOut_1.Name = "SignalOut_1"
        Me.SignalOut_1.Location = New System.Drawing.Point(123, 28)
        Me.SignalOut_1.Size = New System.Drawing.Size(148, 22)
        Me.SignalOut_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label45.Name = "Label45"
        Me.Label45.Location = New System.Drawing.Point(6, 30)
        Me.Label45.Size = New System.Drawing.Size(91, 18)
        Me.Label45.Text = "CH1 Signal Out"
        Me.FixedOutputSignal_1.Name = "FixedOutputSignal_1"
        Me.FixedOutputSignal_1.Location = New System.Drawing.Point(353, 152)
        Me.FixedOutputSignal_1.Size = New System.Drawing.Size(70, 21)
        Me.FixedOutputSignal_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FixedOutputSignal_1.DecimalPlaces = 3
        Me.FixedOutputSignal_1.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.PresetFixedOut_1.Name = "PresetFixedOut_1"
        Me.PresetFixedOut_1.Location = New System.Drawing.Point(237, 153)
        Me.PresetFixedOut_1.Size = New System.Drawing.Size(102, 22)
        Me.PresetFixedOut_1.Text = "Fixed Output"
        Me.FixedOutputSignal_2.Name = "FixedOutputSignal_2"
        Me.FixedOutputSignal_2.Location = New System.Drawing.Point(353, 152)
        Me.FixedOutputSignal_2.Size = New System.Drawing.Size(69, 21)
        Me.FixedOutputSignal_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FixedOutputSignal_2.DecimalPlaces = 3
        Me.FixedOutputSignal_2.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.PresetFixedOut_2.Name = "PresetFixedOut_2"
        Me.PresetFixedOut_2.Location = New System.Drawing.Point(237, 153)
        Me.PresetFixedOut_2.Size = New System.Drawing.Size(102, 22)
        Me.PresetFixedOut_2.Text = "Fixed Output"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(4, 74)
        Me.Label4.Size = New System.Drawing.Size(45, 18)
        Me.Label4.Text = " Signal"
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(4, 74)
        Me.Label7.Size = New System.Drawing.Size(41, 18)
        Me.Label7.Text = "Signal"
        Me.Panelch1Source.Name = "Panelch1Source"
        Me.Panelch1Source.Location = New System.Drawing.Point(458, 86)
        Me.Panelch1Source.Size = New System.Drawing.Size(760, 200)
        Me.cboOut1Source.Name = "cboOut1Source"
        Me.cboOut1Source.Location = New System.Drawing.Point(514, 40)
        Me.cboOut1Source.Size = New System.Drawing.Size(237, 23)
        Me.cboOut1Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOut1Source.Items.AddRange(New Object() {"CH1 ", "CH2 ", "(CH1 + CH2)", "Average (CH1,CH2) ", "(CH1 - CH2)", "Unsigned  (CH1 - CH2)", "Highest (CH1 or CH2)", "Lowest (CH1 or CH2)", "CH1 on fail CH2 ", "CH2 on fail CH1 ", "(CH1<SP1)  = CH1 else CH2", "(CH1>SP1)  = CH1 else CH2", "(CH2<SP2)  = CH2 else CH1", "(CH2>SP2)  = CH2 else CH1", "CH1 on fail SP1", "CH2 on fail SP2"})
        Me.lblCH1SensorRange.Name = "lblCH1SensorRange"
        Me.lblCH1SensorRange.Location = New System.Drawing.Point(608, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(4, 3)
        Me.Label10.Size = New System.Drawing.Size(61, 18)
        Me.Label10.Text = "Profile A"
        Me.Panelch2Source.Name = "Panelch2Source"
        Me.Panelch2Source.Location = New System.Drawing.Point(8, 114)
        Me.Panelch2Source.Size = New System.Drawing.Size(760, 200)
        Me.lblCH2SensorRange.Name = "lblCH2SensorRange"
        Me.lblCH2SensorRange.Location = New System.Drawing.Point(158, 114)
        Me.cboOut2Source.Name = "cboOut2Source"
        Me.cboOut2Source.Location = New System.Drawing.Point(514, 39)
        Me.cboOut2Source.Size = New System.Drawing.Size(237, 23)
        Me.cboOut2Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOut2Source.Items.AddRange(New Object() {"CH1 ", "CH2 ", "(CH1 + CH2)", "Average (CH1,CH2) ", "(CH1 - CH2)", "Unsigned  (CH1 - CH2)", "Highest (CH1 or CH2)", "Lowest (CH1 or CH2)", "CH1 on fail CH2 ", "CH2 on fail CH1 ", "(CH1<SP1)  = CH1 else CH2", "(CH1>SP1)  = CH1 else CH2", "(CH2<SP2)  = CH2 else CH1", "(CH2>SP2)  = CH2 else CH1", "CH1 on fail SP1", "CH2 on fail SP2"})
        Me.PanelCH1OutputRange.Name = "PanelCH1OutputRange"
        Me.PanelCH1OutputRange.Location = New System.Drawing.Point(308, 114)
        Me.PanelCH1OutputRange.Size = New System.Drawing.Size(760, 200)
        Me.PanelCH2OutputRange.Name = "PanelCH2OutputRange"
        Me.PanelCH2OutputRange.Location = New System.Drawing.Point(458, 114)
        Me.PanelCH2OutputRange.Size = New System.Drawing.Size(760, 200)
        Me.ProcessOut1degChigh.Name = "ProcessOut1degChigh"
        Me.ProcessOut1degChigh.Location = New System.Drawing.Point(316, 39)
        Me.ProcessOut1degChigh.Size = New System.Drawing.Size(108, 21)
        Me.ProcessOut1degChigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProcessOut1degChigh.DecimalPlaces = 2
        Me.ProcessOut1degChigh.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut1degChigh.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.lblCOut_1.Name = "lblCOut_1"
        Me.lblCOut_1.Location = New System.Drawing.Point(608, 114)
        Me.ProcessOut1degClow.Name = "ProcessOut1degClow"
        Me.ProcessOut1degClow.Location = New System.Drawing.Point(170, 39)
        Me.ProcessOut1degClow.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut1degClow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProcessOut1degClow.DecimalPlaces = 2
        Me.ProcessOut1degClow.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut1degClow.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.lblto_1.Name = "lblto_1"
        Me.lblto_1.Location = New System.Drawing.Point(8, 142)
        Me.ProcessOut1degFlow.Name = "ProcessOut1degFlow"
        Me.ProcessOut1degFlow.Location = New System.Drawing.Point(158, 142)
        Me.ProcessOut1degFlow.Minimum = -100000
        Me.ProcessOut1degFlow.Maximum = 100000
        Me.ProcessOut1degFhigh.Name = "ProcessOut1degFhigh"
        Me.ProcessOut1degFhigh.Location = New System.Drawing.Point(308, 142)
        Me.ProcessOut1degFhigh.Minimum = -100000
        Me.ProcessOut1degFhigh.Maximum = 100000
        Me.lblFOut_1.Name = "lblFOut_1"
        Me.lblFOut_1.Location = New System.Drawing.Point(458, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(435, 45)
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.Text = "OUTPUT "
        Me.lblto_2.Name = "lblto_2"
        Me.lblto_2.Location = New System.Drawing.Point(608, 142)
        Me.ProcessOut2DegCLow.Name = "ProcessOut2DegCLow"
        Me.ProcessOut2DegCLow.Location = New System.Drawing.Point(170, 39)
        Me.ProcessOut2DegCLow.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut2DegCLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProcessOut2DegCLow.DecimalPlaces = 2
        Me.ProcessOut2DegCLow.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut2DegCLow.Maximum = New Decimal(New Integer() {20000000, 0, 0, 0})
        Me.lblFOut_2.Name = "lblFOut_2"
        Me.lblFOut_2.Location = New System.Drawing.Point(8, 170)
        Me.ProcessOut2degChigh.Name = "ProcessOut2degChigh"
        Me.ProcessOut2degChigh.Location = New System.Drawing.Point(316, 39)
        Me.ProcessOut2degChigh.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut2degChigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProcessOut2degChigh.DecimalPlaces = 2
        Me.ProcessOut2degChigh.Minimum = New Decimal(New Integer() {2000000, 0, 0, -2147483648})
        Me.ProcessOut2degChigh.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.ProcessOut2degFhigh.Name = "ProcessOut2degFhigh"
        Me.ProcessOut2degFhigh.Location = New System.Drawing.Point(158, 170)
        Me.ProcessOut2degFhigh.Minimum = -100000
        Me.ProcessOut2degFhigh.Maximum = 100000
        Me.ProcessOut2degFlow.Name = "ProcessOut2degFlow"
        Me.ProcessOut2degFlow.Location = New System.Drawing.Point(308, 170)
        Me.ProcessOut2degFlow.Minimum = -100000
        Me.ProcessOut2degFlow.Maximum = 100000
        Me.lblCOut_2.Name = "lblCOut_2"
        Me.lblCOut_2.Location = New System.Drawing.Point(458, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(6, 152)
        Me.Label1.Size = New System.Drawing.Size(38, 18)
        Me.Label1.Text = "Tag 1"
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Location = New System.Drawing.Point(49, 152)
        Me.txtTagNumber1.Size = New System.Drawing.Size(178, 20)
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(78, 7)
        Me.Label8.Size = New System.Drawing.Size(18, 18)
        Me.Label8.Text = "In"
        Me.txtTagNumber2.Name = "txtTagNumber2"
        Me.txtTagNumber2.Location = New System.Drawing.Point(49, 152)
        Me.txtTagNumber2.Size = New System.Drawing.Size(176, 20)
        Me.txtTagNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PanelCalibration.Name = "PanelCalibration"
        Me.PanelCalibration.Location = New System.Drawing.Point(6, 445)
        Me.PanelCalibration.Size = New System.Drawing.Size(885, 278)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Location = New System.Drawing.Point(771, 248)
        Me.ExitCal.Size = New System.Drawing.Size(94, 25)
        Me.ExitCal.Text = "EXIT CAL"
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(766, 43)
        Me.Panel3.Size = New System.Drawing.Size(125, 154)
        Me.txt100RCal_1.Name = "txt100RCal_1"
        Me.txt100RCal_1.Location = New System.Drawing.Point(8, 8)
        Me.ButtonCal_100R.Name = "ButtonCal_100R"
        Me.ButtonCal_100R.Location = New System.Drawing.Point(158, 8)
        Me.ButtonCal_100R.Text = "Cal 100R"
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(110, 39)
        Me.Label32.Size = New System.Drawing.Size(61, 18)
        Me.Label32.Text = "Units Out"
        Me.txt0mVCal_1.Name = "txt0mVCal_1"
        Me.txt0mVCal_1.Location = New System.Drawing.Point(308, 8)
        Me.txt500RCal_1.Name = "txt500RCal_1"
        Me.txt500RCal_1.Location = New System.Drawing.Point(458, 8)
        Me.txt200mVCal_1.Name = "txt200mVCal_1"
        Me.txt200mVCal_1.Location = New System.Drawing.Point(608, 8)
        Me.Button_0mV.Name = "Button_0mV"
        Me.Button_0mV.Location = New System.Drawing.Point(608, 170)
        Me.Button_0mV.Text = "0m V"
        Me.ButtonCal_300R.Name = "ButtonCal_300R"
        Me.ButtonCal_300R.Location = New System.Drawing.Point(8, 36)
        Me.ButtonCal_300R.Text = "Cal 300R"
        Me.ButtonCal_200mV.Name = "ButtonCal_200mV"
        Me.ButtonCal_200mV.Location = New System.Drawing.Point(158, 36)
        Me.ButtonCal_200mV.Text = "Cal 200m V"
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Location = New System.Drawing.Point(531, 249)
        Me.cmdReadCal.Size = New System.Drawing.Size(94, 25)
        Me.cmdReadCal.Text = "READ CAL"
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(634, 248)
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(134, 25)
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Location = New System.Drawing.Point(6, 21)
        Me.Panel10.Size = New System.Drawing.Size(56, 76)
        Me.txt100RCal_2.Name = "txt100RCal_2"
        Me.txt100RCal_2.Location = New System.Drawing.Point(308, 36)
        Me.ButtonCal_100R_2.Name = "ButtonCal_100R_2"
        Me.ButtonCal_100R_2.Location = New System.Drawing.Point(458, 36)
        Me.ButtonCal_100R_2.Text = "Cal 100R 2"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(7, 154)
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.Text = "Tag 2"
        Me.txt0mVCalData_2.Name = "txt0mVCalData_2"
        Me.txt0mVCalData_2.Location = New System.Drawing.Point(608, 36)
        Me.txt500RCalData_2.Name = "txt500RCalData_2"
        Me.txt500RCalData_2.Location = New System.Drawing.Point(8, 64)
        Me.txt200mVCalData_2.Name = "txt200mVCalData_2"
        Me.txt200mVCalData_2.Location = New System.Drawing.Point(158, 64)
        Me.ButtonCal_0mV_2.Name = "ButtonCal_0mV_2"
        Me.ButtonCal_0mV_2.Location = New System.Drawing.Point(308, 64)
        Me.ButtonCal_0mV_2.Text = "Cal 0m V 2"
        Me.ButtonCal_300R_2.Name = "ButtonCal_300R_2"
        Me.ButtonCal_300R_2.Location = New System.Drawing.Point(458, 64)
        Me.ButtonCal_300R_2.Text = "Cal 300R 2"
        Me.ButtonCal_200mV_2.Name = "ButtonCal_200mV_2"
        Me.ButtonCal_200mV_2.Location = New System.Drawing.Point(608, 64)
        Me.ButtonCal_200mV_2.Text = "Cal 200m V 2"
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Location = New System.Drawing.Point(766, 289)
        Me.Panel4.Size = New System.Drawing.Size(125, 151)
        Me.Label40.Name = "Label40"
        Me.Label40.Location = New System.Drawing.Point(3, 3)
        Me.Label40.Size = New System.Drawing.Size(71, 18)
        Me.Label40.Text = "CH1 Sensor"
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Location = New System.Drawing.Point(6, 42)
        Me.txtCalSample_1.Size = New System.Drawing.Size(87, 32)
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCalData_10_0V_1.Name = "TxtCalData_10_0V_1"
        Me.TxtCalData_10_0V_1.Location = New System.Drawing.Point(263, 84)
        Me.TxtCalData_10_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(262, 31)
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(262, 5)
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(185, 81)
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10_0V_1.Text = "Cal 10 V"
        Me.ButtonPreset10_0VOut.Name = "ButtonPreset10_0VOut"
        Me.ButtonPreset10_0VOut.Location = New System.Drawing.Point(98, 80)
        Me.ButtonPreset10_0VOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset10_0VOut.Text = "10V"
        Me.ButtonCal20mA_1.Name = "ButtonCal20mA_1"
        Me.ButtonCal20mA_1.Location = New System.Drawing.Point(185, 29)
        Me.ButtonCal20mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal20mA_1.Text = "Cal 20.0 mA "
        Me.ButtonPreset20mAOut.Name = "ButtonPreset20mAOut"
        Me.ButtonPreset20mAOut.Location = New System.Drawing.Point(98, 29)
        Me.ButtonPreset20mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset20mAOut.Text = "20.0 mA"
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(185, 3)
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal0_5mA_1.Text = "Cal 0.5 mA "
        Me.ButtonPreset0_5mAOut.Name = "ButtonPreset0_5mAOut"
        Me.ButtonPreset0_5mAOut.Location = New System.Drawing.Point(98, 3)
        Me.ButtonPreset0_5mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset0_5mAOut.Text = "0.5 mA"
        Me.ButtonCalmV_In.Name = "ButtonCalmV_In"
        Me.ButtonCalmV_In.Location = New System.Drawing.Point(8, 92)
        Me.ButtonCalmV_In.Text = "Calm V In"
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Location = New System.Drawing.Point(235, 3)
        Me.Panel11.Size = New System.Drawing.Size(294, 53)
        Me.ButtonPressSet10VoutCH2.Name = "ButtonPressSet10VoutCH2"
        Me.ButtonPressSet10VoutCH2.Location = New System.Drawing.Point(100, 86)
        Me.ButtonPressSet10VoutCH2.Size = New System.Drawing.Size(72, 24)
        Me.ButtonPressSet10VoutCH2.Text = "10V "
        Me.Label43.Name = "Label43"
        Me.Label43.Location = New System.Drawing.Point(8, 7)
        Me.Label43.Size = New System.Drawing.Size(77, 16)
        Me.Label43.Text = "CH 2 OUT"
        Me.ButtonPresSet20mAOutCh2.Name = "ButtonPresSet20mAOutCh2"
        Me.ButtonPresSet20mAOutCh2.Location = New System.Drawing.Point(100, 30)
        Me.ButtonPresSet20mAOutCh2.Size = New System.Drawing.Size(72, 24)
        Me.ButtonPresSet20mAOutCh2.Text = " 20.0 mA "
        Me.txtCalSample_2.Name = "txtCalSample_2"
        Me.txtCalSample_2.Location = New System.Drawing.Point(6, 51)
        Me.txtCalSample_2.Size = New System.Drawing.Size(87, 32)
        Me.txtCalSample_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ButtonPress2mAOutCH2.Name = "ButtonPress2mAOutCH2"
        Me.ButtonPress2mAOutCH2.Location = New System.Drawing.Point(158, 92)
        Me.ButtonPress2mAOutCH2.Text = "Press2m AOut CH2"
        Me.TxtCalData_10_0V_2.Name = "TxtCalData_10_0V_2"
        Me.TxtCalData_10_0V_2.Location = New System.Drawing.Point(263, 87)
        Me.TxtCalData_10_0V_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_2.Name = "TxtCalData_19_5mA_2"
        Me.TxtCalData_19_5mA_2.Location = New System.Drawing.Point(263, 34)
        Me.TxtCalData_19_5mA_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_2.Name = "TxtCalData_0_5mA_2"
        Me.TxtCalData_0_5mA_2.Location = New System.Drawing.Point(264, 5)
        Me.TxtCalData_0_5mA_2.Size = New System.Drawing.Size(71, 20)
        Me.ButtonCal10_0V_2.Name = "ButtonCal10_0V_2"
        Me.ButtonCal10_0V_2.Location = New System.Drawing.Point(187, 86)
        Me.ButtonCal10_0V_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal10_0V_2.Text = "Cal 10V"
        Me.ButtonCal20mA_2.Name = "ButtonCal20mA_2"
        Me.ButtonCal20mA_2.Location = New System.Drawing.Point(186, 32)
        Me.ButtonCal20mA_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal20mA_2.Text = "Cal 20mA"
        Me.ButtonCal0_5mA_2.Name = "ButtonCal0_5mA_2"
        Me.ButtonCal0_5mA_2.Location = New System.Drawing.Point(186, 3)
        Me.ButtonCal0_5mA_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal0_5mA_2.Text = "Cal 0.5mA"
        Me.ButtonCalResistanceIn.Name = "ButtonCalResistanceIn"
        Me.ButtonCalResistanceIn.Location = New System.Drawing.Point(308, 92)
        Me.ButtonCalResistanceIn.Text = "Cal Resistance In"
        Me.ElecSignal_1.Name = "ElecSignal_1"
        Me.ElecSignal_1.Location = New System.Drawing.Point(8, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(4, 3)
        Me.Label13.Size = New System.Drawing.Size(61, 18)
        Me.Label13.Text = "Profile B"
        Me.Elec_Signal_2.Name = "Elec_Signal_2"
        Me.Elec_Signal_2.Location = New System.Drawing.Point(158, 198)
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(6, 4)
        Me.Label15.Size = New System.Drawing.Size(72, 18)
        Me.Label15.Text = "Profile A In"
        Me.txtSW_100.Name = "txtSW_100"
        Me.txtSW_100.Location = New System.Drawing.Point(458, 92)
        Me.Button_SW100.Name = "Button_SW100"
        Me.Button_SW100.Location = New System.Drawing.Point(608, 92)
        Me.Button_SW100.Text = "SW100"
        Me.txt_SW_0.Name = "txt_SW_0"
        Me.txt_SW_0.Location = New System.Drawing.Point(8, 120)
        Me.Button_SW_0.Name = "Button_SW_0"
        Me.Button_SW_0.Location = New System.Drawing.Point(158, 120)
        Me.Button_SW_0.Text = "SW 0"
        Me.txtSW2_100.Name = "txtSW2_100"
        Me.txtSW2_100.Location = New System.Drawing.Point(308, 120)
        Me.txtSW2_0.Name = "txtSW2_0"
        Me.txtSW2_0.Location = New System.Drawing.Point(458, 120)
        Me.ButtonSW2_100.Name = "ButtonSW2_100"
        Me.ButtonSW2_100.Location = New System.Drawing.Point(608, 120)
        Me.ButtonSW2_100.Text = "SW2 100"
        Me.ButtonSW2_0.Name = "ButtonSW2_0"
        Me.ButtonSW2_0.Location = New System.Drawing.Point(8, 148)
        Me.ButtonSW2_0.Text = "SW2 0"
        Me.ButtonCalSW.Name = "ButtonCalSW"
        Me.ButtonCalSW.Location = New System.Drawing.Point(158, 148)
        Me.ButtonCalSW.Text = "Cal SW"
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Location = New System.Drawing.Point(196, 248)
        Me.Panel8.Size = New System.Drawing.Size(110, 191)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Location = New System.Drawing.Point(9, 21)
        Me.Panel9.Size = New System.Drawing.Size(56, 76)
        Me.CH1InputData.Name = "CH1InputData"
        Me.CH1InputData.Location = New System.Drawing.Point(308, 198)
        Me.CH1InputData.Size = New System.Drawing.Size(760, 200)
        Me.CH2InputData.Name = "CH2InputData"
        Me.CH2InputData.Location = New System.Drawing.Point(458, 198)
        Me.CH2InputData.Size = New System.Drawing.Size(760, 200)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Location = New System.Drawing.Point(312, 248)
        Me.Panel13.Size = New System.Drawing.Size(448, 57)
        Me.TempOut_2.Name = "TempOut_2"
        Me.TempOut_2.Location = New System.Drawing.Point(608, 198)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Location = New System.Drawing.Point(2, 3)
        Me.Panel14.Size = New System.Drawing.Size(229, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(78, 7)
        Me.Label19.Size = New System.Drawing.Size(18, 18)
        Me.Label19.Text = "In"
        Me.TempIn_2.Name = "TempIn_2"
        Me.TempIn_2.Location = New System.Drawing.Point(8, 226)
        Me.lblProcessID2.Name = "lblProcessID2"
        Me.lblProcessID2.Location = New System.Drawing.Point(3, 50)
        Me.lblProcessID2.Size = New System.Drawing.Size(29, 18)
        Me.lblProcessID2.Text = " CJ "
        Me.CJ_2.Name = "CJ_2"
        Me.CJ_2.Location = New System.Drawing.Point(158, 226)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Location = New System.Drawing.Point(537, 3)
        Me.Panel15.Size = New System.Drawing.Size(278, 53)
        Me.SignalOut_2.Name = "SignalOut_2"
        Me.SignalOut_2.Location = New System.Drawing.Point(123, 25)
        Me.SignalOut_2.Size = New System.Drawing.Size(148, 22)
        Me.SignalOut_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PerOut_2.Name = "PerOut_2"
        Me.PerOut_2.Location = New System.Drawing.Point(308, 226)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(4, 3)
        Me.Label20.Size = New System.Drawing.Size(59, 18)
        Me.Label20.Text = "CH1 Out"
        Me.LoadCalFromHex.Name = "LoadCalFromHex"
        Me.LoadCalFromHex.Location = New System.Drawing.Point(325, 250)
        Me.LoadCalFromHex.Size = New System.Drawing.Size(93, 25)
        Me.LoadCalFromHex.Text = "Load file"
        Me.saveCalToHex.Name = "saveCalToHex"
        Me.saveCalToHex.Location = New System.Drawing.Point(424, 250)
        Me.saveCalToHex.Size = New System.Drawing.Size(94, 25)
        Me.saveCalToHex.Text = "Save to file"
        Me.ModelCode.Name = "ModelCode"
        Me.ModelCode.Location = New System.Drawing.Point(683, 5)
        Me.ModelCode.Size = New System.Drawing.Size(193, 238)
        Me.SerialNumberVar.Name = "SerialNumberVar"
        Me.SerialNumberVar.Location = New System.Drawing.Point(137, 135)
        Me.SerialNumberVar.Size = New System.Drawing.Size(47, 21)
        Me.SerialNumberVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SerialNumberVar.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SerialNumberVar.Maximum = New Decimal(New Integer() {199, 0, 0, 0})
        Me.SerialNumberVar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SerialNumber.Name = "SerialNumber"
        Me.SerialNumber.Location = New System.Drawing.Point(50, 136)
        Me.SerialNumber.Size = New System.Drawing.Size(72, 21)
        Me.SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SerialNumber.Minimum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.SerialNumber.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.SerialNumber.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(5, 29)
        Me.Label21.Size = New System.Drawing.Size(91, 18)
        Me.Label21.Text = "CH2 Signal Out"
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(6, 30)
        Me.Label17.Size = New System.Drawing.Size(82, 18)
        Me.Label17.Text = "Profile A Out"
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(127, 3)
        Me.Label16.Size = New System.Drawing.Size(82, 18)
        Me.Label16.Text = "CH2 Ambient"
        Me.lblModelCode.Name = "lblModelCode"
        Me.lblModelCode.Location = New System.Drawing.Point(11, 98)
        Me.lblModelCode.Size = New System.Drawing.Size(74, 15)
        Me.lblModelCode.Text = "Model Code"
        Me.HardwareVersion.Name = "HardwareVersion"
        Me.HardwareVersion.Location = New System.Drawing.Point(11, 78)
        Me.HardwareVersion.Size = New System.Drawing.Size(117, 15)
        Me.HardwareVersion.Text = "Hardware   Ver  **/**"
        Me.ReadInfo.Name = "ReadInfo"
        Me.ReadInfo.Location = New System.Drawing.Point(105, 3)
        Me.ReadInfo.Size = New System.Drawing.Size(85, 24)
        Me.ReadInfo.Text = "Read Info"
        Me.SetCalDate.Name = "SetCalDate"
        Me.SetCalDate.Location = New System.Drawing.Point(99, 210)
        Me.SetCalDate.Size = New System.Drawing.Size(85, 24)
        Me.SetCalDate.Text = "Set Cal Date"
        Me.SetSerialNumber.Name = "SetSerialNumber"
        Me.SetSerialNumber.Location = New System.Drawing.Point(99, 161)
        Me.SetSerialNumber.Size = New System.Drawing.Size(85, 24)
        Me.SetSerialNumber.Text = "Set S/No"
        Me.lblCalDate.Name = "lblCalDate"
        Me.lblCalDate.Location = New System.Drawing.Point(12, 189)
        Me.lblCalDate.Size = New System.Drawing.Size(106, 15)
        Me.lblCalDate.Text = "CalDate **/**/**"
        Me.lblSoftwareNumber.Name = "lblSoftwareNumber"
        Me.lblSoftwareNumber.Location = New System.Drawing.Point(11, 37)
        Me.lblSoftwareNumber.Size = New System.Drawing.Size(128, 15)
        Me.lblSoftwareNumber.Text = "Software Number F***"
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.Location = New System.Drawing.Point(11, 118)
        Me.lblModelName.Size = New System.Drawing.Size(79, 15)
        Me.lblModelName.Text = "Model Name"
        Me.SoftwareVersion.Name = "SoftwareVersion"
        Me.SoftwareVersion.Location = New System.Drawing.Point(11, 57)
        Me.SoftwareVersion.Size = New System.Drawing.Size(111, 15)
        Me.SoftwareVersion.Text = "Software   Ver  **/**"
        Me.lblInfofall_1.Name = "lblInfofall_1"
        Me.lblInfofall_1.Location = New System.Drawing.Point(458, 226)
        Me.Damp_Fall_1.Name = "Damp_Fall_1"
        Me.Damp_Fall_1.Location = New System.Drawing.Point(368, 126)
        Me.Damp_Fall_1.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Fall_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Damp_Fall_1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.lblInfoRise_1.Name = "lblInfoRise_1"
        Me.lblInfoRise_1.Location = New System.Drawing.Point(608, 226)
        Me.Damp_Rise_1.Name = "Damp_Rise_1"
        Me.Damp_Rise_1.Location = New System.Drawing.Point(272, 126)
        Me.Damp_Rise_1.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Rise_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Damp_Rise_1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.lblInfofall_2.Name = "lblInfofall_2"
        Me.lblInfofall_2.Location = New System.Drawing.Point(8, 254)
        Me.Damp_Fall_2.Name = "Damp_Fall_2"
        Me.Damp_Fall_2.Location = New System.Drawing.Point(368, 126)
        Me.Damp_Fall_2.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Fall_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Damp_Fall_2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.lblInfoRise_2.Name = "lblInfoRise_2"
        Me.lblInfoRise_2.Location = New System.Drawing.Point(158, 254)
        Me.Damp_rise_2.Name = "Damp_rise_2"
        Me.Damp_rise_2.Location = New System.Drawing.Point(272, 126)
        Me.Damp_rise_2.Size = New System.Drawing.Size(55, 21)
        Me.Damp_rise_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Damp_rise_2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.lblInfoDamp_1.Name = "lblInfoDamp_1"
        Me.lblInfoDamp_1.Location = New System.Drawing.Point(308, 254)
        Me.lblInfoDamp_2.Name = "lblInfoDamp_2"
        Me.lblInfoDamp_2.Location = New System.Drawing.Point(458, 254)
        Me.PanelSensorFail_1.Name = "PanelSensorFail_1"
        Me.PanelSensorFail_1.Location = New System.Drawing.Point(108, 94)
        Me.PanelSensorFail_1.Size = New System.Drawing.Size(113, 26)
        Me.RadioButtonFailLow_1.Name = "RadioButtonFailLow_1"
        Me.RadioButtonFailLow_1.Location = New System.Drawing.Point(60, 3)
        Me.RadioButtonFailLow_1.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonFailLow_1.Text = "Low"
        Me.RadioButtonFailHigh_1.Name = "RadioButtonFailHigh_1"
        Me.RadioButtonFailHigh_1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonFailHigh_1.Size = New System.Drawing.Size(51, 22)
        Me.RadioButtonFailHigh_1.Text = "High"
        Me.RadioButtonFailHigh_1.Checked = True
        Me.PanelSensorFail_2.Name = "PanelSensorFail_2"
        Me.PanelSensorFail_2.Location = New System.Drawing.Point(108, 94)
        Me.PanelSensorFail_2.Size = New System.Drawing.Size(113, 27)
        Me.RadioButtonFailLow_2.Name = "RadioButtonFailLow_2"
        Me.RadioButtonFailLow_2.Location = New System.Drawing.Point(60, 3)
        Me.RadioButtonFailLow_2.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonFailLow_2.Text = "Low"
        Me.RadioButtonFailHigh_2.Name = "RadioButtonFailHigh_2"
        Me.RadioButtonFailHigh_2.Location = New System.Drawing.Point(3, 2)
        Me.RadioButtonFailHigh_2.Size = New System.Drawing.Size(51, 22)
        Me.RadioButtonFailHigh_2.Text = "High"
        Me.RadioButtonFailHigh_2.Checked = True
        Me.lbl_setpoint_preset_info_1.Name = "lbl_setpoint_preset_info_1"
        Me.lbl_setpoint_preset_info_1.Location = New System.Drawing.Point(608, 254)
        Me.Label26.Name = "Label26"
        Me.Label26.Location = New System.Drawing.Point(120, 133)
        Me.Label26.Size = New System.Drawing.Size(44, 20)
        Me.Label26.Text = "Fall"
        Me.lbl_setpoint_preset_info_2.Name = "lbl_setpoint_preset_info_2"
        Me.lbl_setpoint_preset_info_2.Location = New System.Drawing.Point(8, 282)
        Me.Label29.Name = "Label29"
        Me.Label29.Location = New System.Drawing.Point(325, 24)
        Me.Label29.Size = New System.Drawing.Size(21, 16)
        Me.Label29.Text = "to"
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(127, 3)
        Me.Label12.Size = New System.Drawing.Size(82, 18)
        Me.Label12.Text = "CH1 Ambient"
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(3, 7)
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.Text = "Output 1 Signal"
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(6, 5)
        Me.Label18.Size = New System.Drawing.Size(75, 21)
        Me.Label18.Text = "Profile B In"
        Me.Label34.Name = "Label34"
        Me.Label34.Location = New System.Drawing.Point(110, 39)
        Me.Label34.Size = New System.Drawing.Size(65, 18)
        Me.Label34.Text = "Units Out "
        Me.lblDevicePowered.Name = "lblDevicePowered"
        Me.lblDevicePowered.Location = New System.Drawing.Point(158, 282)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Location = New System.Drawing.Point(0, 3)
        Me.Panel12.Size = New System.Drawing.Size(229, 53)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Location = New System.Drawing.Point(308, 282)
        Me.Panel16.Size = New System.Drawing.Size(760, 200)
        Me.RadButtIn2RTD.Name = "RadButtIn2RTD"
        Me.RadButtIn2RTD.Location = New System.Drawing.Point(6, 3)
        Me.RadButtIn2RTD.Size = New System.Drawing.Size(47, 20)
        Me.RadButtIn2RTD.Text = "RTD"
        Me.RadButtIn2TC.Name = "RadButtIn2TC"
        Me.RadButtIn2TC.Location = New System.Drawing.Point(7, 27)
        Me.RadButtIn2TC.Size = New System.Drawing.Size(40, 20)
        Me.RadButtIn2TC.Text = "TC"
        Me.ButtonCal10mA_1.Name = "ButtonCal10mA_1"
        Me.ButtonCal10mA_1.Location = New System.Drawing.Point(186, 54)
        Me.ButtonCal10mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10mA_1.Text = "Cal 10.0 mA "
        Me.ButtonPreset10mAOut.Name = "ButtonPreset10mAOut"
        Me.ButtonPreset10mAOut.Location = New System.Drawing.Point(98, 54)
        Me.ButtonPreset10mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset10mAOut.Text = "10.0 mA"
        Me.TxtCalData_10mA_1.Name = "TxtCalData_10mA_1"
        Me.TxtCalData_10mA_1.Location = New System.Drawing.Point(262, 56)
        Me.TxtCalData_10mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10mA_2.Name = "TxtCalData_10mA_2"
        Me.TxtCalData_10mA_2.Location = New System.Drawing.Point(308, 148)
        Me.ButtonCal10mA_2.Name = "ButtonCal10mA_2"
        Me.ButtonCal10mA_2.Location = New System.Drawing.Point(187, 57)
        Me.ButtonCal10mA_2.Size = New System.Drawing.Size(72, 22)
        Me.ButtonCal10mA_2.Text = "Cal 10.0 mA "
        Me.ButtonPreset10mAOut_2.Name = "ButtonPreset10mAOut_2"
        Me.ButtonPreset10mAOut_2.Location = New System.Drawing.Point(458, 148)
        Me.ButtonPreset10mAOut_2.Text = "Preset10m AOut 2"
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.UpDownOut2Low)
        Me.Panel7.Controls.Add(Me.lblToSigOut_2)
        Me.Panel7.Controls.Add(Me.UpDownOut2High)
        Me.panelCH1Output.Controls.Add(Me.lblToSigOut_1)
        Me.panelCH1Output.Controls.Add(Me.UpDownOut1High)
        Me.Panel9.Controls.Add(Me.RadButtIn1TC)
        Me.Panel9.Controls.Add(Me.RadButtIn1RTD)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panelmA1)
        Me.Panel7.Controls.Add(Me.Panel5)
        Me.Panel5.Controls.Add(Me.RadButtOut2Volts)
        Me.Panel5.Controls.Add(Me.RadButtOut2mA)
        Me.panelCH1Output.Controls.Add(Me.Panel6)
        Me.Panel6.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel6.Controls.Add(Me.RadButtOut1mA)
        Me.Controls.Add(Me.CJ_1)
        Me.Controls.Add(Me.lblProcessID1)
        Me.panelCH1Output.Controls.Add(Me.upDownOut1Low)
        Me.Panel14.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TempIn_1)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.panelCH1Output.Controls.Add(Me.ValueLoadComCH1)
        Me.Panel7.Controls.Add(Me.ValueLoadComCH2)
        Me.panelCH1Output.Controls.Add(Me.lblLoadCompCH1)
        Me.Panel7.Controls.Add(Me.lblLoadCompCH2)
        Me.Controls.Add(Me.cboTcSelect_1)
        Me.Controls.Add(Me.CboRtdSelect_1)
        Me.Controls.Add(Me.cboTCSelect_2)
        Me.Controls.Add(Me.cboRtdSelect_2)
        Me.Controls.Add(Me.offsetC_1)
        Me.Controls.Add(Me.offsetf_1)
        Me.Controls.Add(Me.SensorOffsetCH1degF)
        Me.Controls.Add(Me.LabelOffset_1)
        Me.Controls.Add(Me.SensorOffsetCH1degC)
        Me.Controls.Add(Me.offsetC_2)
        Me.Controls.Add(Me.offsetF_2)
        Me.Controls.Add(Me.SensorOffsetCH2degF)
        Me.Controls.Add(Me.LabelOffset_2)
        Me.Controls.Add(Me.SensorOffsetCH2degC)
        Me.Controls.Add(Me.PresetCH1Input)
        Me.Controls.Add(Me.PresetCH1InputF)
        Me.Controls.Add(Me.PresetCH1InputC)
        Me.Controls.Add(Me.PresetCH2InputF)
        Me.Controls.Add(Me.PresetCH2InputC)
        Me.Controls.Add(Me.PresetCH2Input)
        Me.Controls.Add(Me.panelCH1Output)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TempOut_1)
        Me.Controls.Add(Me.Perout_1)
        Me.panelmA1.Controls.Add(Me.SignalOut_1)
        Me.panelmA1.Controls.Add(Me.Label45)
        Me.panelCH1Output.Controls.Add(Me.FixedOutputSignal_1)
        Me.panelCH1Output.Controls.Add(Me.PresetFixedOut_1)
        Me.Panel7.Controls.Add(Me.FixedOutputSignal_2)
        Me.Panel7.Controls.Add(Me.PresetFixedOut_2)
        Me.panelCH1Output.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panelch1Source)
        Me.Panel1.Controls.Add(Me.cboOut1Source)
        Me.Controls.Add(Me.lblCH1SensorRange)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panelch2Source)
        Me.Controls.Add(Me.lblCH2SensorRange)
        Me.Panel2.Controls.Add(Me.cboOut2Source)
        Me.Controls.Add(Me.PanelCH1OutputRange)
        Me.Controls.Add(Me.PanelCH2OutputRange)
        Me.panelCH1Output.Controls.Add(Me.ProcessOut1degChigh)
        Me.Controls.Add(Me.lblCOut_1)
        Me.panelCH1Output.Controls.Add(Me.ProcessOut1degClow)
        Me.Controls.Add(Me.lblto_1)
        Me.Controls.Add(Me.ProcessOut1degFlow)
        Me.Controls.Add(Me.ProcessOut1degFhigh)
        Me.Controls.Add(Me.lblFOut_1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblto_2)
        Me.Panel7.Controls.Add(Me.ProcessOut2DegCLow)
        Me.Controls.Add(Me.lblFOut_2)
        Me.Panel7.Controls.Add(Me.ProcessOut2degChigh)
        Me.Controls.Add(Me.ProcessOut2degFhigh)
        Me.Controls.Add(Me.ProcessOut2degFlow)
        Me.Controls.Add(Me.lblCOut_2)
        Me.panelCH1Output.Controls.Add(Me.Label1)
        Me.panelCH1Output.Controls.Add(Me.txtTagNumber1)
        Me.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.txtTagNumber2)
        Me.Controls.Add(Me.PanelCalibration)
        Me.PanelCalibration.Controls.Add(Me.ExitCal)
        Me.Controls.Add(Me.Panel3)
        Me.PanelCalibration.Controls.Add(Me.txt100RCal_1)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_100R)
        Me.Controls.Add(Me.Label32)
        Me.PanelCalibration.Controls.Add(Me.txt0mVCal_1)
        Me.PanelCalibration.Controls.Add(Me.txt500RCal_1)
        Me.PanelCalibration.Controls.Add(Me.txt200mVCal_1)
        Me.Controls.Add(Me.Button_0mV)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_300R)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_200mV)
        Me.PanelCalibration.Controls.Add(Me.cmdReadCal)
        Me.PanelCalibration.Controls.Add(Me.ButtonFactoryReset)
        Me.Controls.Add(Me.Panel10)
        Me.PanelCalibration.Controls.Add(Me.txt100RCal_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_100R_2)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.PanelCalibration.Controls.Add(Me.txt0mVCalData_2)
        Me.PanelCalibration.Controls.Add(Me.txt500RCalData_2)
        Me.PanelCalibration.Controls.Add(Me.txt200mVCalData_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_0mV_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_300R_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonCal_200mV_2)
        Me.Controls.Add(Me.Panel4)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.txtCalSample_1)
        Me.Panel6.Controls.Add(Me.TxtCalData_10_0V_1)
        Me.Panel6.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel6.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.Panel6.Controls.Add(Me.ButtonCal10_0V_1)
        Me.Panel6.Controls.Add(Me.ButtonPreset10_0VOut)
        Me.Panel6.Controls.Add(Me.ButtonCal20mA_1)
        Me.Panel6.Controls.Add(Me.ButtonPreset20mAOut)
        Me.Panel6.Controls.Add(Me.ButtonCal0_5mA_1)
        Me.Panel6.Controls.Add(Me.ButtonPreset0_5mAOut)
        Me.PanelCalibration.Controls.Add(Me.ButtonCalmV_In)
        Me.Controls.Add(Me.Panel11)
        Me.Panel11.Controls.Add(Me.ButtonPressSet10VoutCH2)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.ButtonPresSet20mAOutCh2)
        Me.Panel11.Controls.Add(Me.txtCalSample_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonPress2mAOutCH2)
        Me.Panel11.Controls.Add(Me.TxtCalData_10_0V_2)
        Me.Panel11.Controls.Add(Me.TxtCalData_19_5mA_2)
        Me.Panel11.Controls.Add(Me.TxtCalData_0_5mA_2)
        Me.Panel11.Controls.Add(Me.ButtonCal10_0V_2)
        Me.Panel11.Controls.Add(Me.ButtonCal20mA_2)
        Me.Panel11.Controls.Add(Me.ButtonCal0_5mA_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonCalResistanceIn)
        Me.Controls.Add(Me.ElecSignal_1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Elec_Signal_2)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.PanelCalibration.Controls.Add(Me.txtSW_100)
        Me.PanelCalibration.Controls.Add(Me.Button_SW100)
        Me.PanelCalibration.Controls.Add(Me.txt_SW_0)
        Me.PanelCalibration.Controls.Add(Me.Button_SW_0)
        Me.PanelCalibration.Controls.Add(Me.txtSW2_100)
        Me.PanelCalibration.Controls.Add(Me.txtSW2_0)
        Me.PanelCalibration.Controls.Add(Me.ButtonSW2_100)
        Me.PanelCalibration.Controls.Add(Me.ButtonSW2_0)
        Me.PanelCalibration.Controls.Add(Me.ButtonCalSW)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.CH1InputData)
        Me.Controls.Add(Me.CH2InputData)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.TempOut_2)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TempIn_2)
        Me.Panel14.Controls.Add(Me.lblProcessID2)
        Me.Controls.Add(Me.CJ_2)
        Me.Controls.Add(Me.Panel15)
        Me.Panel15.Controls.Add(Me.SignalOut_2)
        Me.Controls.Add(Me.PerOut_2)
        Me.panelCH1Output.Controls.Add(Me.Label20)
        Me.PanelCalibration.Controls.Add(Me.LoadCalFromHex)
        Me.PanelCalibration.Controls.Add(Me.saveCalToHex)
        Me.PanelCalibration.Controls.Add(Me.ModelCode)
        Me.ModelCode.Controls.Add(Me.SerialNumberVar)
        Me.ModelCode.Controls.Add(Me.SerialNumber)
        Me.Panel15.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel14.Controls.Add(Me.Label16)
        Me.ModelCode.Controls.Add(Me.lblModelCode)
        Me.ModelCode.Controls.Add(Me.HardwareVersion)
        Me.ModelCode.Controls.Add(Me.ReadInfo)
        Me.ModelCode.Controls.Add(Me.SetCalDate)
        Me.ModelCode.Controls.Add(Me.SetSerialNumber)
        Me.ModelCode.Controls.Add(Me.lblCalDate)
        Me.ModelCode.Controls.Add(Me.lblSoftwareNumber)
        Me.ModelCode.Controls.Add(Me.lblModelName)
        Me.ModelCode.Controls.Add(Me.SoftwareVersion)
        Me.Controls.Add(Me.lblInfofall_1)
        Me.panelCH1Output.Controls.Add(Me.Damp_Fall_1)
        Me.Controls.Add(Me.lblInfoRise_1)
        Me.panelCH1Output.Controls.Add(Me.Damp_Rise_1)
        Me.Controls.Add(Me.lblInfofall_2)
        Me.Panel7.Controls.Add(Me.Damp_Fall_2)
        Me.Controls.Add(Me.lblInfoRise_2)
        Me.Panel7.Controls.Add(Me.Damp_rise_2)
        Me.Controls.Add(Me.lblInfoDamp_1)
        Me.Controls.Add(Me.lblInfoDamp_2)
        Me.Controls.Add(Me.PanelSensorFail_1)
        Me.PanelSensorFail_1.Controls.Add(Me.RadioButtonFailLow_1)
        Me.PanelSensorFail_1.Controls.Add(Me.RadioButtonFailHigh_1)
        Me.Controls.Add(Me.PanelSensorFail_2)
        Me.PanelSensorFail_2.Controls.Add(Me.RadioButtonFailLow_2)
        Me.PanelSensorFail_2.Controls.Add(Me.RadioButtonFailHigh_2)
        Me.Controls.Add(Me.lbl_setpoint_preset_info_1)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lbl_setpoint_preset_info_2)
        Me.Panel13.Controls.Add(Me.Label29)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblDevicePowered)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel16)
        Me.Panel10.Controls.Add(Me.RadButtIn2RTD)
        Me.Panel10.Controls.Add(Me.RadButtIn2TC)
        Me.Panel6.Controls.Add(Me.ButtonCal10mA_1)
        Me.Panel6.Controls.Add(Me.ButtonPreset10mAOut)
        Me.Panel6.Controls.Add(Me.TxtCalData_10mA_1)
        Me.PanelCalibration.Controls.Add(Me.TxtCalData_10mA_2)
        Me.Panel11.Controls.Add(Me.ButtonCal10mA_2)
        Me.PanelCalibration.Controls.Add(Me.ButtonPreset10mAOut_2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(971, 519)
        Me.Name = "VALNOTRA1720T"
        Me.Text = "VALNOTRA1720"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
