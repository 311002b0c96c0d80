Partial Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1720A))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1sensor = New System.Windows.Forms.Panel()
        Me.lblsensorfail_1 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RadButtIn1RTD = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1TC = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1SW = New System.Windows.Forms.RadioButton()
        Me.lbl_Setpoint_preset_info_1 = New System.Windows.Forms.Label()
        Me.lblCH1outputRange = New System.Windows.Forms.Label()
        Me.PanelSensorFail_1 = New System.Windows.Forms.Panel()
        Me.RadioButtonFailLow_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFailHigh_1 = New System.Windows.Forms.RadioButton()
        Me.SlideWireValue_1 = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH1InputC = New System.Windows.Forms.NumericUpDown()
        Me.lblslidewire_1 = New System.Windows.Forms.Label()
        Me.PresetCH1Input = New System.Windows.Forms.CheckBox()
        Me.LabelOffset_1 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH1degC = New System.Windows.Forms.NumericUpDown()
        Me.CboRtdSelect_1 = New System.Windows.Forms.ComboBox()
        Me.cboTcSelect_1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Damp_Rise_1 = New System.Windows.Forms.NumericUpDown()
        Me.lblLoadCompCH1 = New System.Windows.Forms.Label()
        Me.ValueLoadComCH1 = New System.Windows.Forms.NumericUpDown()
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.lblToSigOut_1 = New System.Windows.Forms.Label()
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown()
        Me.Panel2Sensor = New System.Windows.Forms.Panel()
        Me.lbl_Setpoint_preset_info_2 = New System.Windows.Forms.Label()
        Me.lblsensorfail_2 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.RadButtIn2RTD = New System.Windows.Forms.RadioButton()
        Me.RadButtIn2TC = New System.Windows.Forms.RadioButton()
        Me.RadButtIn2SW = New System.Windows.Forms.RadioButton()
        Me.lblCH2outputRange = New System.Windows.Forms.Label()
        Me.PanelSensorFail_2 = New System.Windows.Forms.Panel()
        Me.RadioButtonFailLow_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFailHigh_2 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SlideWireValue_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblslidewire_2 = New System.Windows.Forms.Label()
        Me.PresetCH2InputC = New System.Windows.Forms.NumericUpDown()
        Me.PresetCH2Input = New System.Windows.Forms.CheckBox()
        Me.LabelOffset_2 = New System.Windows.Forms.Label()
        Me.SensorOffsetCH2degC = New System.Windows.Forms.NumericUpDown()
        Me.cboTCSelect_2 = New System.Windows.Forms.ComboBox()
        Me.cboRtdSelect_2 = New System.Windows.Forms.ComboBox()
        Me.lblLoadCompCH2 = New System.Windows.Forms.Label()
        Me.ValueLoadComCH2 = New System.Windows.Forms.NumericUpDown()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadButtOut2Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut2mA = New System.Windows.Forms.RadioButton()
        Me.UpDownOut2High = New System.Windows.Forms.NumericUpDown()
        Me.UpDownOut2Low = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblDevicePowered = New System.Windows.Forms.ToolStripButton()
        Me.User_default = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Write = New System.Windows.Forms.ToolStripButton()
        Me.Read = New System.Windows.Forms.ToolStripButton()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.File = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SaveDeviceToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteFileToDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mem = New System.Windows.Forms.ToolStripButton()
        Me.RecallMem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.panelCH1Output = New System.Windows.Forms.Panel()
        Me.LabeldampingInfo_1 = New System.Windows.Forms.Label()
        Me.lblsource1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboCH1OutputSource = New System.Windows.Forms.ComboBox()
        Me.lblrange1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LbTo_range_1 = New System.Windows.Forms.Label()
        Me.ProcessOut1degChigh = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut1degClow = New System.Windows.Forms.NumericUpDown()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.lblfall_1 = New System.Windows.Forms.Label()
        Me.Damp_Fall_1 = New System.Windows.Forms.NumericUpDown()
        Me.lblDampRise_1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FixedOutputSignal_1 = New System.Windows.Forms.NumericUpDown()
        Me.PresetFixedOut_1 = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LabeldampingInfo_2 = New System.Windows.Forms.Label()
        Me.LbTo_range_2 = New System.Windows.Forms.Label()
        Me.lblsource2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CboCH2OutputSource = New System.Windows.Forms.ComboBox()
        Me.lblrange2 = New System.Windows.Forms.Label()
        Me.txtTagNumber2 = New System.Windows.Forms.TextBox()
        Me.ProcessOut2DegCLow = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProcessOut2degChigh = New System.Windows.Forms.NumericUpDown()
        Me.lblfall_2 = New System.Windows.Forms.Label()
        Me.Damp_Fall_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblDampRise_2 = New System.Windows.Forms.Label()
        Me.Damp_rise_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FixedOutputSignal_2 = New System.Windows.Forms.NumericUpDown()
        Me.PresetFixedOut_2 = New System.Windows.Forms.CheckBox()
        Me.lblToSigOut_2 = New System.Windows.Forms.Label()
        Me.cboProfileASource = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.panel1Profile = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox()
        Me.segments1 = New System.Windows.Forms.NumericUpDown()
        Me.lblsegments1 = New System.Windows.Forms.Label()
        Me.panel2Profile = New System.Windows.Forms.Panel()
        Me.DataGridChannel2 = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cboProfileBSource = New System.Windows.Forms.ComboBox()
        Me.txtIn2Processunits = New System.Windows.Forms.TextBox()
        Me.segments2 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CH1Data = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Profile_out_1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.profile_in_1 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblCH1_CJ = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Sensor_1 = New System.Windows.Forms.Label()
        Me.panelmA1 = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PV_Out_1 = New System.Windows.Forms.Label()
        Me.SignalOut_1 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.CH2Data = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SelectedPreset = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Profile_out_2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.profile_in_2 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblCH2_CJ = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Sensor_2 = New System.Windows.Forms.Label()
        Me.lblProcessID2 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PV_Out_2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SignalOut_2 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1sensor.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelSensorFail_1.SuspendLayout()
        CType(Me.SlideWireValue_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetCH1InputC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffsetCH1degC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Damp_Rise_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2Sensor.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.PanelSensorFail_2.SuspendLayout()
        CType(Me.SlideWireValue_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetCH2InputC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffsetCH2degC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.panelCH1Output.SuspendLayout()
        CType(Me.ProcessOut1degChigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut1degClow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Damp_Fall_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FixedOutputSignal_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.ProcessOut2DegCLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut2degChigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Damp_Fall_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Damp_rise_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FixedOutputSignal_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1Profile.SuspendLayout()
        CType(Me.segments1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2Profile.SuspendLayout()
        CType(Me.DataGridChannel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.segments2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CH1Data.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.panelmA1.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CH2Data.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SelectedPreset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel1sensor
        '
        Me.Panel1sensor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1sensor.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1sensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1sensor.Controls.Add(Me.lblsensorfail_1)
        Me.Panel1sensor.Controls.Add(Me.Panel9)
        Me.Panel1sensor.Controls.Add(Me.lbl_Setpoint_preset_info_1)
        Me.Panel1sensor.Controls.Add(Me.lblCH1outputRange)
        Me.Panel1sensor.Controls.Add(Me.PanelSensorFail_1)
        Me.Panel1sensor.Controls.Add(Me.SlideWireValue_1)
        Me.Panel1sensor.Controls.Add(Me.PresetCH1InputC)
        Me.Panel1sensor.Controls.Add(Me.lblslidewire_1)
        Me.Panel1sensor.Controls.Add(Me.PresetCH1Input)
        Me.Panel1sensor.Controls.Add(Me.LabelOffset_1)
        Me.Panel1sensor.Controls.Add(Me.SensorOffsetCH1degC)
        Me.Panel1sensor.Controls.Add(Me.CboRtdSelect_1)
        Me.Panel1sensor.Controls.Add(Me.cboTcSelect_1)
        Me.Panel1sensor.Controls.Add(Me.Label2)
        Me.Panel1sensor.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1sensor.Location = New System.Drawing.Point(2, 29)
        Me.Panel1sensor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1sensor.Name = "Panel1sensor"
        Me.Panel1sensor.Size = New System.Drawing.Size(229, 177)
        Me.Panel1sensor.TabIndex = 0
        '
        'lblsensorfail_1
        '
        Me.lblsensorfail_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensorfail_1.ForeColor = System.Drawing.Color.Black
        Me.lblsensorfail_1.Location = New System.Drawing.Point(15, 99)
        Me.lblsensorfail_1.Name = "lblsensorfail_1"
        Me.lblsensorfail_1.Size = New System.Drawing.Size(87, 20)
        Me.lblsensorfail_1.TabIndex = 293
        Me.lblsensorfail_1.Text = "On Error Fail"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.RadButtIn1RTD)
        Me.Panel9.Controls.Add(Me.RadButtIn1TC)
        Me.Panel9.Controls.Add(Me.RadButtIn1SW)
        Me.Panel9.Location = New System.Drawing.Point(9, 21)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(56, 76)
        Me.Panel9.TabIndex = 292
        '
        'RadButtIn1RTD
        '
        Me.RadButtIn1RTD.AutoSize = True
        Me.RadButtIn1RTD.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn1RTD.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn1RTD.Location = New System.Drawing.Point(3, 5)
        Me.RadButtIn1RTD.Name = "RadButtIn1RTD"
        Me.RadButtIn1RTD.Size = New System.Drawing.Size(47, 20)
        Me.RadButtIn1RTD.TabIndex = 0
        Me.RadButtIn1RTD.TabStop = True
        Me.RadButtIn1RTD.Text = "RTD"
        Me.RadButtIn1RTD.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RadButtIn1RTD.UseVisualStyleBackColor = True
        '
        'RadButtIn1TC
        '
        Me.RadButtIn1TC.AutoSize = True
        Me.RadButtIn1TC.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn1TC.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn1TC.Location = New System.Drawing.Point(3, 28)
        Me.RadButtIn1TC.Name = "RadButtIn1TC"
        Me.RadButtIn1TC.Size = New System.Drawing.Size(40, 20)
        Me.RadButtIn1TC.TabIndex = 1
        Me.RadButtIn1TC.TabStop = True
        Me.RadButtIn1TC.Text = "TC"
        Me.RadButtIn1TC.UseVisualStyleBackColor = True
        '
        'RadButtIn1SW
        '
        Me.RadButtIn1SW.AutoSize = True
        Me.RadButtIn1SW.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn1SW.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn1SW.Location = New System.Drawing.Point(3, 51)
        Me.RadButtIn1SW.Name = "RadButtIn1SW"
        Me.RadButtIn1SW.Size = New System.Drawing.Size(43, 20)
        Me.RadButtIn1SW.TabIndex = 2
        Me.RadButtIn1SW.TabStop = True
        Me.RadButtIn1SW.Text = "SW"
        Me.RadButtIn1SW.UseVisualStyleBackColor = True
        '
        'lbl_Setpoint_preset_info_1
        '
        Me.lbl_Setpoint_preset_info_1.AutoSize = True
        Me.lbl_Setpoint_preset_info_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Setpoint_preset_info_1.ForeColor = System.Drawing.Color.Black
        Me.lbl_Setpoint_preset_info_1.Location = New System.Drawing.Point(15, 123)
        Me.lbl_Setpoint_preset_info_1.Name = "lbl_Setpoint_preset_info_1"
        Me.lbl_Setpoint_preset_info_1.Size = New System.Drawing.Size(84, 18)
        Me.lbl_Setpoint_preset_info_1.TabIndex = 291
        Me.lbl_Setpoint_preset_info_1.Text = "Setpoint  SP1"
        '
        'lblCH1outputRange
        '
        Me.lblCH1outputRange.AutoSize = True
        Me.lblCH1outputRange.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1outputRange.ForeColor = System.Drawing.Color.Black
        Me.lblCH1outputRange.Location = New System.Drawing.Point(63, 0)
        Me.lblCH1outputRange.Name = "lblCH1outputRange"
        Me.lblCH1outputRange.Size = New System.Drawing.Size(92, 18)
        Me.lblCH1outputRange.TabIndex = 289
        Me.lblCH1outputRange.Text = "(-200 to 850) °C"
        '
        'PanelSensorFail_1
        '
        Me.PanelSensorFail_1.Controls.Add(Me.RadioButtonFailLow_1)
        Me.PanelSensorFail_1.Controls.Add(Me.RadioButtonFailHigh_1)
        Me.PanelSensorFail_1.Location = New System.Drawing.Point(108, 94)
        Me.PanelSensorFail_1.Name = "PanelSensorFail_1"
        Me.PanelSensorFail_1.Size = New System.Drawing.Size(113, 26)
        Me.PanelSensorFail_1.TabIndex = 290
        '
        'RadioButtonFailLow_1
        '
        Me.RadioButtonFailLow_1.AutoSize = True
        Me.RadioButtonFailLow_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFailLow_1.Location = New System.Drawing.Point(60, 3)
        Me.RadioButtonFailLow_1.Name = "RadioButtonFailLow_1"
        Me.RadioButtonFailLow_1.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonFailLow_1.TabIndex = 8
        Me.RadioButtonFailLow_1.TabStop = True
        Me.RadioButtonFailLow_1.Text = "Low"
        Me.RadioButtonFailLow_1.UseVisualStyleBackColor = True
        '
        'RadioButtonFailHigh_1
        '
        Me.RadioButtonFailHigh_1.AutoSize = True
        Me.RadioButtonFailHigh_1.Checked = True
        Me.RadioButtonFailHigh_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFailHigh_1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonFailHigh_1.Name = "RadioButtonFailHigh_1"
        Me.RadioButtonFailHigh_1.Size = New System.Drawing.Size(51, 22)
        Me.RadioButtonFailHigh_1.TabIndex = 7
        Me.RadioButtonFailHigh_1.TabStop = True
        Me.RadioButtonFailHigh_1.Text = "High"
        Me.RadioButtonFailHigh_1.UseVisualStyleBackColor = True
        '
        'SlideWireValue_1
        '
        Me.SlideWireValue_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlideWireValue_1.ForeColor = System.Drawing.Color.Blue
        Me.SlideWireValue_1.Location = New System.Drawing.Point(164, 48)
        Me.SlideWireValue_1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SlideWireValue_1.Name = "SlideWireValue_1"
        Me.SlideWireValue_1.Size = New System.Drawing.Size(57, 21)
        Me.SlideWireValue_1.TabIndex = 5
        Me.SlideWireValue_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SlideWireValue_1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PresetCH1InputC
        '
        Me.PresetCH1InputC.DecimalPlaces = 2
        Me.PresetCH1InputC.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH1InputC.ForeColor = System.Drawing.Color.Blue
        Me.PresetCH1InputC.Location = New System.Drawing.Point(114, 121)
        Me.PresetCH1InputC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.PresetCH1InputC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.PresetCH1InputC.Name = "PresetCH1InputC"
        Me.PresetCH1InputC.Size = New System.Drawing.Size(107, 21)
        Me.PresetCH1InputC.TabIndex = 9
        Me.PresetCH1InputC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblslidewire_1
        '
        Me.lblslidewire_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblslidewire_1.ForeColor = System.Drawing.Color.Black
        Me.lblslidewire_1.Location = New System.Drawing.Point(92, 50)
        Me.lblslidewire_1.Name = "lblslidewire_1"
        Me.lblslidewire_1.Size = New System.Drawing.Size(54, 20)
        Me.lblslidewire_1.TabIndex = 287
        Me.lblslidewire_1.Text = "SW KΩ "
        '
        'PresetCH1Input
        '
        Me.PresetCH1Input.AutoSize = True
        Me.PresetCH1Input.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH1Input.ForeColor = System.Drawing.Color.Black
        Me.PresetCH1Input.Location = New System.Drawing.Point(13, 144)
        Me.PresetCH1Input.Name = "PresetCH1Input"
        Me.PresetCH1Input.Size = New System.Drawing.Size(103, 22)
        Me.PresetCH1Input.TabIndex = 10
        Me.PresetCH1Input.Text = "Preset to SP1"
        Me.PresetCH1Input.UseVisualStyleBackColor = True
        '
        'LabelOffset_1
        '
        Me.LabelOffset_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOffset_1.ForeColor = System.Drawing.Color.Black
        Me.LabelOffset_1.Location = New System.Drawing.Point(91, 74)
        Me.LabelOffset_1.Name = "LabelOffset_1"
        Me.LabelOffset_1.Size = New System.Drawing.Size(45, 20)
        Me.LabelOffset_1.TabIndex = 274
        Me.LabelOffset_1.Text = "Offset"
        '
        'SensorOffsetCH1degC
        '
        Me.SensorOffsetCH1degC.DecimalPlaces = 2
        Me.SensorOffsetCH1degC.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorOffsetCH1degC.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffsetCH1degC.Location = New System.Drawing.Point(151, 72)
        Me.SensorOffsetCH1degC.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffsetCH1degC.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffsetCH1degC.Name = "SensorOffsetCH1degC"
        Me.SensorOffsetCH1degC.Size = New System.Drawing.Size(70, 21)
        Me.SensorOffsetCH1degC.TabIndex = 6
        Me.SensorOffsetCH1degC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CboRtdSelect_1
        '
        Me.CboRtdSelect_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRtdSelect_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboRtdSelect_1.FormattingEnabled = True
        Me.CboRtdSelect_1.Items.AddRange(New Object() {" Pt100_003851", " Pt100_00391 ", " Pt100_00392 ", " Pt100_00393", " Ni100  DIN", " Ni120 ", " Cu100", " Cu53"})
        Me.CboRtdSelect_1.Location = New System.Drawing.Point(77, 20)
        Me.CboRtdSelect_1.Name = "CboRtdSelect_1"
        Me.CboRtdSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboRtdSelect_1.Size = New System.Drawing.Size(144, 26)
        Me.CboRtdSelect_1.TabIndex = 4
        '
        'cboTcSelect_1
        '
        Me.cboTcSelect_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTcSelect_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTcSelect_1.FormattingEnabled = True
        Me.cboTcSelect_1.Items.AddRange(New Object() {" K", " T", " J", " N", " E", " R", " S", " L", " B", " C (W5)", " D (W3)", " G(W)", " U", " mV"})
        Me.cboTcSelect_1.Location = New System.Drawing.Point(77, 20)
        Me.cboTcSelect_1.Name = "cboTcSelect_1"
        Me.cboTcSelect_1.Size = New System.Drawing.Size(144, 26)
        Me.cboTcSelect_1.TabIndex = 261
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 18)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "CH1 In"
        '
        'Damp_Rise_1
        '
        Me.Damp_Rise_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Damp_Rise_1.ForeColor = System.Drawing.Color.Black
        Me.Damp_Rise_1.Location = New System.Drawing.Point(272, 126)
        Me.Damp_Rise_1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.Damp_Rise_1.Name = "Damp_Rise_1"
        Me.Damp_Rise_1.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Rise_1.TabIndex = 23
        Me.Damp_Rise_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoadCompCH1
        '
        Me.lblLoadCompCH1.AutoSize = True
        Me.lblLoadCompCH1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadCompCH1.ForeColor = System.Drawing.Color.Black
        Me.lblLoadCompCH1.Location = New System.Drawing.Point(261, 94)
        Me.lblLoadCompCH1.Name = "lblLoadCompCH1"
        Me.lblLoadCompCH1.Size = New System.Drawing.Size(69, 18)
        Me.lblLoadCompCH1.TabIndex = 260
        Me.lblLoadCompCH1.Text = "Load in KΩ"
        Me.lblLoadCompCH1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ValueLoadComCH1
        '
        Me.ValueLoadComCH1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLoadComCH1.ForeColor = System.Drawing.Color.Black
        Me.ValueLoadComCH1.Location = New System.Drawing.Point(336, 93)
        Me.ValueLoadComCH1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH1.Name = "ValueLoadComCH1"
        Me.ValueLoadComCH1.Size = New System.Drawing.Size(87, 21)
        Me.ValueLoadComCH1.TabIndex = 22
        Me.ValueLoadComCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ValueLoadComCH1.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upDownOut1Low.ForeColor = System.Drawing.Color.Black
        Me.upDownOut1Low.Location = New System.Drawing.Point(70, 93)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(70, 21)
        Me.upDownOut1Low.TabIndex = 20
        Me.upDownOut1Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.upDownOut1Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel6.Controls.Add(Me.RadButtOut1mA)
        Me.Panel6.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(7, 93)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(55, 51)
        Me.Panel6.TabIndex = 205
        '
        'RadButtOut1Volts
        '
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtOut1Volts.ForeColor = System.Drawing.Color.Black
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(7, 26)
        Me.RadButtOut1Volts.Name = "RadButtOut1Volts"
        Me.RadButtOut1Volts.Size = New System.Drawing.Size(34, 22)
        Me.RadButtOut1Volts.TabIndex = 19
        Me.RadButtOut1Volts.TabStop = True
        Me.RadButtOut1Volts.Text = "V"
        Me.RadButtOut1Volts.UseVisualStyleBackColor = True
        '
        'RadButtOut1mA
        '
        Me.RadButtOut1mA.AutoSize = True
        Me.RadButtOut1mA.ForeColor = System.Drawing.Color.Black
        Me.RadButtOut1mA.Location = New System.Drawing.Point(7, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(44, 22)
        Me.RadButtOut1mA.TabIndex = 18
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        '
        'lblToSigOut_1
        '
        Me.lblToSigOut_1.AutoSize = True
        Me.lblToSigOut_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToSigOut_1.ForeColor = System.Drawing.Color.Black
        Me.lblToSigOut_1.Location = New System.Drawing.Point(147, 95)
        Me.lblToSigOut_1.Name = "lblToSigOut_1"
        Me.lblToSigOut_1.Size = New System.Drawing.Size(22, 18)
        Me.lblToSigOut_1.TabIndex = 198
        Me.lblToSigOut_1.Text = "To"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownOut1High.ForeColor = System.Drawing.Color.Black
        Me.UpDownOut1High.Location = New System.Drawing.Point(175, 93)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut1High.TabIndex = 21
        Me.UpDownOut1High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut1High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Panel2Sensor
        '
        Me.Panel2Sensor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2Sensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2Sensor.Controls.Add(Me.lbl_Setpoint_preset_info_2)
        Me.Panel2Sensor.Controls.Add(Me.lblsensorfail_2)
        Me.Panel2Sensor.Controls.Add(Me.Panel10)
        Me.Panel2Sensor.Controls.Add(Me.lblCH2outputRange)
        Me.Panel2Sensor.Controls.Add(Me.PanelSensorFail_2)
        Me.Panel2Sensor.Controls.Add(Me.Label9)
        Me.Panel2Sensor.Controls.Add(Me.SlideWireValue_2)
        Me.Panel2Sensor.Controls.Add(Me.lblslidewire_2)
        Me.Panel2Sensor.Controls.Add(Me.PresetCH2InputC)
        Me.Panel2Sensor.Controls.Add(Me.PresetCH2Input)
        Me.Panel2Sensor.Controls.Add(Me.LabelOffset_2)
        Me.Panel2Sensor.Controls.Add(Me.SensorOffsetCH2degC)
        Me.Panel2Sensor.Controls.Add(Me.cboTCSelect_2)
        Me.Panel2Sensor.Controls.Add(Me.cboRtdSelect_2)
        Me.Panel2Sensor.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2Sensor.Location = New System.Drawing.Point(2, 277)
        Me.Panel2Sensor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2Sensor.Name = "Panel2Sensor"
        Me.Panel2Sensor.Size = New System.Drawing.Size(229, 177)
        Me.Panel2Sensor.TabIndex = 28
        '
        'lbl_Setpoint_preset_info_2
        '
        Me.lbl_Setpoint_preset_info_2.AutoSize = True
        Me.lbl_Setpoint_preset_info_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Setpoint_preset_info_2.ForeColor = System.Drawing.Color.Black
        Me.lbl_Setpoint_preset_info_2.Location = New System.Drawing.Point(15, 124)
        Me.lbl_Setpoint_preset_info_2.Name = "lbl_Setpoint_preset_info_2"
        Me.lbl_Setpoint_preset_info_2.Size = New System.Drawing.Size(80, 18)
        Me.lbl_Setpoint_preset_info_2.TabIndex = 298
        Me.lbl_Setpoint_preset_info_2.Text = "Setpoint SP2"
        '
        'lblsensorfail_2
        '
        Me.lblsensorfail_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensorfail_2.ForeColor = System.Drawing.Color.Black
        Me.lblsensorfail_2.Location = New System.Drawing.Point(15, 99)
        Me.lblsensorfail_2.Name = "lblsensorfail_2"
        Me.lblsensorfail_2.Size = New System.Drawing.Size(87, 20)
        Me.lblsensorfail_2.TabIndex = 297
        Me.lblsensorfail_2.Text = "On Error Fail"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.RadButtIn2RTD)
        Me.Panel10.Controls.Add(Me.RadButtIn2TC)
        Me.Panel10.Controls.Add(Me.RadButtIn2SW)
        Me.Panel10.Location = New System.Drawing.Point(6, 21)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(56, 76)
        Me.Panel10.TabIndex = 293
        '
        'RadButtIn2RTD
        '
        Me.RadButtIn2RTD.AutoSize = True
        Me.RadButtIn2RTD.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn2RTD.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn2RTD.Location = New System.Drawing.Point(6, 3)
        Me.RadButtIn2RTD.Name = "RadButtIn2RTD"
        Me.RadButtIn2RTD.Size = New System.Drawing.Size(47, 20)
        Me.RadButtIn2RTD.TabIndex = 29
        Me.RadButtIn2RTD.TabStop = True
        Me.RadButtIn2RTD.Text = "RTD"
        Me.RadButtIn2RTD.UseVisualStyleBackColor = True
        '
        'RadButtIn2TC
        '
        Me.RadButtIn2TC.AutoSize = True
        Me.RadButtIn2TC.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn2TC.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn2TC.Location = New System.Drawing.Point(7, 27)
        Me.RadButtIn2TC.Name = "RadButtIn2TC"
        Me.RadButtIn2TC.Size = New System.Drawing.Size(40, 20)
        Me.RadButtIn2TC.TabIndex = 30
        Me.RadButtIn2TC.TabStop = True
        Me.RadButtIn2TC.Text = "TC"
        Me.RadButtIn2TC.UseVisualStyleBackColor = True
        '
        'RadButtIn2SW
        '
        Me.RadButtIn2SW.AutoSize = True
        Me.RadButtIn2SW.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButtIn2SW.ForeColor = System.Drawing.Color.Black
        Me.RadButtIn2SW.Location = New System.Drawing.Point(7, 51)
        Me.RadButtIn2SW.Name = "RadButtIn2SW"
        Me.RadButtIn2SW.Size = New System.Drawing.Size(43, 20)
        Me.RadButtIn2SW.TabIndex = 31
        Me.RadButtIn2SW.TabStop = True
        Me.RadButtIn2SW.Text = "SW"
        Me.RadButtIn2SW.UseVisualStyleBackColor = True
        '
        'lblCH2outputRange
        '
        Me.lblCH2outputRange.AutoSize = True
        Me.lblCH2outputRange.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2outputRange.ForeColor = System.Drawing.Color.Black
        Me.lblCH2outputRange.Location = New System.Drawing.Point(63, 0)
        Me.lblCH2outputRange.Name = "lblCH2outputRange"
        Me.lblCH2outputRange.Size = New System.Drawing.Size(92, 18)
        Me.lblCH2outputRange.TabIndex = 290
        Me.lblCH2outputRange.Text = "(-200 to 850) °C"
        '
        'PanelSensorFail_2
        '
        Me.PanelSensorFail_2.Controls.Add(Me.RadioButtonFailLow_2)
        Me.PanelSensorFail_2.Controls.Add(Me.RadioButtonFailHigh_2)
        Me.PanelSensorFail_2.Location = New System.Drawing.Point(108, 94)
        Me.PanelSensorFail_2.Name = "PanelSensorFail_2"
        Me.PanelSensorFail_2.Size = New System.Drawing.Size(113, 27)
        Me.PanelSensorFail_2.TabIndex = 296
        '
        'RadioButtonFailLow_2
        '
        Me.RadioButtonFailLow_2.AutoSize = True
        Me.RadioButtonFailLow_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFailLow_2.Location = New System.Drawing.Point(60, 3)
        Me.RadioButtonFailLow_2.Name = "RadioButtonFailLow_2"
        Me.RadioButtonFailLow_2.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonFailLow_2.TabIndex = 36
        Me.RadioButtonFailLow_2.TabStop = True
        Me.RadioButtonFailLow_2.Text = "Low"
        Me.RadioButtonFailLow_2.UseVisualStyleBackColor = True
        '
        'RadioButtonFailHigh_2
        '
        Me.RadioButtonFailHigh_2.AutoSize = True
        Me.RadioButtonFailHigh_2.Checked = True
        Me.RadioButtonFailHigh_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFailHigh_2.Location = New System.Drawing.Point(3, 2)
        Me.RadioButtonFailHigh_2.Name = "RadioButtonFailHigh_2"
        Me.RadioButtonFailHigh_2.Size = New System.Drawing.Size(51, 22)
        Me.RadioButtonFailHigh_2.TabIndex = 35
        Me.RadioButtonFailHigh_2.TabStop = True
        Me.RadioButtonFailHigh_2.Text = "High"
        Me.RadioButtonFailHigh_2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 17)
        Me.Label9.TabIndex = 295
        Me.Label9.Text = "CH2 In"
        '
        'SlideWireValue_2
        '
        Me.SlideWireValue_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlideWireValue_2.ForeColor = System.Drawing.Color.Blue
        Me.SlideWireValue_2.Location = New System.Drawing.Point(164, 48)
        Me.SlideWireValue_2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SlideWireValue_2.Name = "SlideWireValue_2"
        Me.SlideWireValue_2.Size = New System.Drawing.Size(57, 21)
        Me.SlideWireValue_2.TabIndex = 33
        Me.SlideWireValue_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SlideWireValue_2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblslidewire_2
        '
        Me.lblslidewire_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblslidewire_2.ForeColor = System.Drawing.Color.Black
        Me.lblslidewire_2.Location = New System.Drawing.Point(91, 50)
        Me.lblslidewire_2.Name = "lblslidewire_2"
        Me.lblslidewire_2.Size = New System.Drawing.Size(105, 20)
        Me.lblslidewire_2.TabIndex = 292
        Me.lblslidewire_2.Text = "SW  KΩ "
        '
        'PresetCH2InputC
        '
        Me.PresetCH2InputC.DecimalPlaces = 2
        Me.PresetCH2InputC.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH2InputC.ForeColor = System.Drawing.Color.Blue
        Me.PresetCH2InputC.Location = New System.Drawing.Point(114, 122)
        Me.PresetCH2InputC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.PresetCH2InputC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.PresetCH2InputC.Name = "PresetCH2InputC"
        Me.PresetCH2InputC.Size = New System.Drawing.Size(107, 21)
        Me.PresetCH2InputC.TabIndex = 37
        Me.PresetCH2InputC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetCH2Input
        '
        Me.PresetCH2Input.AutoSize = True
        Me.PresetCH2Input.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH2Input.ForeColor = System.Drawing.Color.Black
        Me.PresetCH2Input.Location = New System.Drawing.Point(13, 144)
        Me.PresetCH2Input.Name = "PresetCH2Input"
        Me.PresetCH2Input.Size = New System.Drawing.Size(103, 22)
        Me.PresetCH2Input.TabIndex = 38
        Me.PresetCH2Input.Text = "Preset to SP2"
        Me.PresetCH2Input.UseVisualStyleBackColor = True
        '
        'LabelOffset_2
        '
        Me.LabelOffset_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOffset_2.ForeColor = System.Drawing.Color.Black
        Me.LabelOffset_2.Location = New System.Drawing.Point(92, 74)
        Me.LabelOffset_2.Name = "LabelOffset_2"
        Me.LabelOffset_2.Size = New System.Drawing.Size(46, 20)
        Me.LabelOffset_2.TabIndex = 279
        Me.LabelOffset_2.Text = "Offset"
        '
        'SensorOffsetCH2degC
        '
        Me.SensorOffsetCH2degC.DecimalPlaces = 2
        Me.SensorOffsetCH2degC.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorOffsetCH2degC.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffsetCH2degC.Location = New System.Drawing.Point(151, 72)
        Me.SensorOffsetCH2degC.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffsetCH2degC.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffsetCH2degC.Name = "SensorOffsetCH2degC"
        Me.SensorOffsetCH2degC.Size = New System.Drawing.Size(70, 21)
        Me.SensorOffsetCH2degC.TabIndex = 34
        Me.SensorOffsetCH2degC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTCSelect_2
        '
        Me.cboTCSelect_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTCSelect_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTCSelect_2.FormattingEnabled = True
        Me.cboTCSelect_2.Items.AddRange(New Object() {" K", " T", " J", " N", " E", " R", " S", " L", " B", " C (W5)", " D (W3)", " G(W)", " U", " mV"})
        Me.cboTCSelect_2.Location = New System.Drawing.Point(77, 20)
        Me.cboTCSelect_2.Name = "cboTCSelect_2"
        Me.cboTCSelect_2.Size = New System.Drawing.Size(146, 26)
        Me.cboTCSelect_2.TabIndex = 32
        '
        'cboRtdSelect_2
        '
        Me.cboRtdSelect_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRtdSelect_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRtdSelect_2.FormattingEnabled = True
        Me.cboRtdSelect_2.Items.AddRange(New Object() {" Pt100_003851", " Pt100_00391 ", " Pt100_00392 ", " Pt100_00393", " Ni100  DIN", " Ni120 ", " Cu100", " Cu53"})
        Me.cboRtdSelect_2.Location = New System.Drawing.Point(77, 20)
        Me.cboRtdSelect_2.Name = "cboRtdSelect_2"
        Me.cboRtdSelect_2.Size = New System.Drawing.Size(146, 26)
        Me.cboRtdSelect_2.TabIndex = 263
        '
        'lblLoadCompCH2
        '
        Me.lblLoadCompCH2.AutoSize = True
        Me.lblLoadCompCH2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadCompCH2.ForeColor = System.Drawing.Color.Black
        Me.lblLoadCompCH2.Location = New System.Drawing.Point(261, 95)
        Me.lblLoadCompCH2.Name = "lblLoadCompCH2"
        Me.lblLoadCompCH2.Size = New System.Drawing.Size(69, 18)
        Me.lblLoadCompCH2.TabIndex = 262
        Me.lblLoadCompCH2.Text = "Load in KΩ"
        '
        'ValueLoadComCH2
        '
        Me.ValueLoadComCH2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLoadComCH2.ForeColor = System.Drawing.Color.Black
        Me.ValueLoadComCH2.Location = New System.Drawing.Point(334, 93)
        Me.ValueLoadComCH2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH2.Name = "ValueLoadComCH2"
        Me.ValueLoadComCH2.Size = New System.Drawing.Size(88, 21)
        Me.ValueLoadComCH2.TabIndex = 52
        Me.ValueLoadComCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ValueLoadComCH2.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadButtOut2Volts)
        Me.Panel5.Controls.Add(Me.RadButtOut2mA)
        Me.Panel5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(10, 88)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(49, 47)
        Me.Panel5.TabIndex = 204
        '
        'RadButtOut2Volts
        '
        Me.RadButtOut2Volts.AutoSize = True
        Me.RadButtOut2Volts.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RadButtOut2Volts.ForeColor = System.Drawing.Color.Black
        Me.RadButtOut2Volts.Location = New System.Drawing.Point(5, 25)
        Me.RadButtOut2Volts.Name = "RadButtOut2Volts"
        Me.RadButtOut2Volts.Size = New System.Drawing.Size(34, 22)
        Me.RadButtOut2Volts.TabIndex = 49
        Me.RadButtOut2Volts.TabStop = True
        Me.RadButtOut2Volts.Text = "V"
        Me.RadButtOut2Volts.UseVisualStyleBackColor = True
        '
        'RadButtOut2mA
        '
        Me.RadButtOut2mA.AutoSize = True
        Me.RadButtOut2mA.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RadButtOut2mA.ForeColor = System.Drawing.Color.Black
        Me.RadButtOut2mA.Location = New System.Drawing.Point(5, 6)
        Me.RadButtOut2mA.Name = "RadButtOut2mA"
        Me.RadButtOut2mA.Size = New System.Drawing.Size(44, 22)
        Me.RadButtOut2mA.TabIndex = 48
        Me.RadButtOut2mA.TabStop = True
        Me.RadButtOut2mA.Text = "mA"
        Me.RadButtOut2mA.UseVisualStyleBackColor = True
        '
        'UpDownOut2High
        '
        Me.UpDownOut2High.DecimalPlaces = 3
        Me.UpDownOut2High.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownOut2High.ForeColor = System.Drawing.Color.Black
        Me.UpDownOut2High.Location = New System.Drawing.Point(175, 93)
        Me.UpDownOut2High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2High.Name = "UpDownOut2High"
        Me.UpDownOut2High.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut2High.TabIndex = 51
        Me.UpDownOut2High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut2High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'UpDownOut2Low
        '
        Me.UpDownOut2Low.DecimalPlaces = 3
        Me.UpDownOut2Low.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownOut2Low.ForeColor = System.Drawing.Color.Black
        Me.UpDownOut2Low.Location = New System.Drawing.Point(70, 93)
        Me.UpDownOut2Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2Low.Name = "UpDownOut2Low"
        Me.UpDownOut2Low.Size = New System.Drawing.Size(70, 21)
        Me.UpDownOut2Low.TabIndex = 50
        Me.UpDownOut2Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOut2Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDevicePowered, Me.User_default, Me.ToolStripSeparator1, Me.Write, Me.Read, Me.READPROCESS, Me.ToolStripSeparator2, Me.File, Me.Mem, Me.RecallMem, Me.ToolStripButtonScan, Me.ToolStripButtonHelp, Me.ToolStripSeparator3, Me.ToolStripWarning})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(971, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblDevicePowered
        '
        Me.lblDevicePowered.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.lblDevicePowered.Image = CType(resources.GetObject("lblDevicePowered.Image"), System.Drawing.Image)
        Me.lblDevicePowered.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblDevicePowered.Name = "lblDevicePowered"
        Me.lblDevicePowered.Size = New System.Drawing.Size(23, 22)
        Me.lblDevicePowered.Text = "ToolStripButton1"
        Me.lblDevicePowered.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDevicePowered.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Blinking means that the device isn't powered)"
        '
        'User_default
        '
        Me.User_default.Image = CType(resources.GetObject("User_default.Image"), System.Drawing.Image)
        Me.User_default.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.User_default.Name = "User_default"
        Me.User_default.Size = New System.Drawing.Size(23, 22)
        Me.User_default.ToolTipText = "Reset" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reset device confi" & _
            "guration back to default."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Write
        '
        Me.Write.Enabled = False
        Me.Write.Image = My.Resources.Resources.download61
        Me.Write.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Write.Name = "Write"
        Me.Write.Size = New System.Drawing.Size(23, 22)
        Me.Write.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send conf" & _
            "iguration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Read
        '
        Me.Read.Enabled = False
        Me.Read.Image = My.Resources.Resources.upload36
        Me.Read.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Read.Name = "Read"
        Me.Read.Size = New System.Drawing.Size(23, 22)
        Me.Read.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve confi" & _
            "guration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = CType(resources.GetObject("READPROCESS.Image"), System.Drawing.Image)
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from de" & _
            "vice."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'File
        '
        Me.File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDeviceToFileToolStripMenuItem, Me.WriteFileToDeviceToolStripMenuItem})
        Me.File.Image = CType(resources.GetObject("File.Image"), System.Drawing.Image)
        Me.File.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.File.Name = "File"
        Me.File.Size = New System.Drawing.Size(29, 22)
        Me.File.ToolTipText = "Save and load " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the arr" & _
            "ow for options."
        '
        'SaveDeviceToFileToolStripMenuItem
        '
        Me.SaveDeviceToFileToolStripMenuItem.Image = My.Resources.Resources.floppy1
        Me.SaveDeviceToFileToolStripMenuItem.Name = "SaveDeviceToFileToolStripMenuItem"
        Me.SaveDeviceToFileToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.SaveDeviceToFileToolStripMenuItem.Text = "Save"
        Me.SaveDeviceToFileToolStripMenuItem.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the" & _
            " current configuration to a file."
        '
        'WriteFileToDeviceToolStripMenuItem
        '
        Me.WriteFileToDeviceToolStripMenuItem.Image = CType(resources.GetObject("WriteFileToDeviceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WriteFileToDeviceToolStripMenuItem.Name = "WriteFileToDeviceToolStripMenuItem"
        Me.WriteFileToDeviceToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.WriteFileToDeviceToolStripMenuItem.Text = "Load"
        Me.WriteFileToDeviceToolStripMenuItem.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a " & _
            "configuration file into the editor."
        '
        'Mem
        '
        Me.Mem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Mem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Mem.Name = "Mem"
        Me.Mem.Size = New System.Drawing.Size(30, 22)
        Me.Mem.Text = "M+"
        Me.Mem.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporar" & _
            "ily save the configuration."
        '
        'RecallMem
        '
        Me.RecallMem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RecallMem.Image = CType(resources.GetObject("RecallMem.Image"), System.Drawing.Image)
        Me.RecallMem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RecallMem.Name = "RecallMem"
        Me.RecallMem.Size = New System.Drawing.Size(23, 22)
        Me.RecallMem.Text = "M"
        Me.RecallMem.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load te" & _
            "mporarily saved configuration."
        '
        'ToolStripButtonScan
        '
        Me.ToolStripButtonScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonScan.Enabled = False
        Me.ToolStripButtonScan.Image = CType(resources.GetObject("ToolStripButtonScan.Image"), System.Drawing.Image)
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Record" & _
            "s process data at an adjustable rate."
        '
        'ToolStripButtonHelp
        '
        Me.ToolStripButtonHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonHelp.Image = CType(resources.GetObject("ToolStripButtonHelp.Image"), System.Drawing.Image)
        Me.ToolStripButtonHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHelp.Name = "ToolStripButtonHelp"
        Me.ToolStripButtonHelp.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonHelp.Text = "? HELP"
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PD" & _
            "F document which contains the instructions."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripWarning.Text = "ToolStripButton1"
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The devic" & _
            "e is out of sync."
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 1000
        '
        'panelCH1Output
        '
        Me.panelCH1Output.BackColor = System.Drawing.Color.AliceBlue
        Me.panelCH1Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCH1Output.Controls.Add(Me.LabeldampingInfo_1)
        Me.panelCH1Output.Controls.Add(Me.lblsource1)
        Me.panelCH1Output.Controls.Add(Me.Label20)
        Me.panelCH1Output.Controls.Add(Me.CboCH1OutputSource)
        Me.panelCH1Output.Controls.Add(Me.lblrange1)
        Me.panelCH1Output.Controls.Add(Me.Label1)
        Me.panelCH1Output.Controls.Add(Me.LbTo_range_1)
        Me.panelCH1Output.Controls.Add(Me.ProcessOut1degChigh)
        Me.panelCH1Output.Controls.Add(Me.ProcessOut1degClow)
        Me.panelCH1Output.Controls.Add(Me.txtTagNumber1)
        Me.panelCH1Output.Controls.Add(Me.lblfall_1)
        Me.panelCH1Output.Controls.Add(Me.Damp_Fall_1)
        Me.panelCH1Output.Controls.Add(Me.lblDampRise_1)
        Me.panelCH1Output.Controls.Add(Me.Label4)
        Me.panelCH1Output.Controls.Add(Me.FixedOutputSignal_1)
        Me.panelCH1Output.Controls.Add(Me.PresetFixedOut_1)
        Me.panelCH1Output.Controls.Add(Me.lblLoadCompCH1)
        Me.panelCH1Output.Controls.Add(Me.Damp_Rise_1)
        Me.panelCH1Output.Controls.Add(Me.ValueLoadComCH1)
        Me.panelCH1Output.Controls.Add(Me.upDownOut1Low)
        Me.panelCH1Output.Controls.Add(Me.UpDownOut1High)
        Me.panelCH1Output.Controls.Add(Me.lblToSigOut_1)
        Me.panelCH1Output.Controls.Add(Me.Panel6)
        Me.panelCH1Output.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelCH1Output.Location = New System.Drawing.Point(537, 29)
        Me.panelCH1Output.Name = "panelCH1Output"
        Me.panelCH1Output.Size = New System.Drawing.Size(430, 178)
        Me.panelCH1Output.TabIndex = 16
        '
        'LabeldampingInfo_1
        '
        Me.LabeldampingInfo_1.AutoSize = True
        Me.LabeldampingInfo_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabeldampingInfo_1.ForeColor = System.Drawing.Color.Black
        Me.LabeldampingInfo_1.Location = New System.Drawing.Point(171, 128)
        Me.LabeldampingInfo_1.Name = "LabeldampingInfo_1"
        Me.LabeldampingInfo_1.Size = New System.Drawing.Size(56, 18)
        Me.LabeldampingInfo_1.TabIndex = 296
        Me.LabeldampingInfo_1.Text = "Damping"
        Me.LabeldampingInfo_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblsource1
        '
        Me.lblsource1.AutoSize = True
        Me.lblsource1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsource1.Location = New System.Drawing.Point(94, 7)
        Me.lblsource1.Name = "lblsource1"
        Me.lblsource1.Size = New System.Drawing.Size(46, 18)
        Me.lblsource1.TabIndex = 295
        Me.lblsource1.Text = "Source"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(4, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 18)
        Me.Label20.TabIndex = 294
        Me.Label20.Text = "CH1 Out"
        '
        'CboCH1OutputSource
        '
        Me.CboCH1OutputSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCH1OutputSource.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCH1OutputSource.ForeColor = System.Drawing.Color.Black
        Me.CboCH1OutputSource.FormattingEnabled = True
        Me.CboCH1OutputSource.Items.AddRange(New Object() {"PROFILE A ", "PROFILE B ", "(PROFILE A + PROFILE B)", "Average (PROFILE A, PROFILE B)", "(PROFILE A - PROFILE B)", "Unsigned (PROFILE A - PROFILE B)", "Highest (PROFILE A or PROFILE B)", "Lowest (PROFILE A or PROFILE B)"})
        Me.CboCH1OutputSource.Location = New System.Drawing.Point(149, 4)
        Me.CboCH1OutputSource.MaxDropDownItems = 16
        Me.CboCH1OutputSource.Name = "CboCH1OutputSource"
        Me.CboCH1OutputSource.Size = New System.Drawing.Size(273, 26)
        Me.CboCH1OutputSource.TabIndex = 15
        '
        'lblrange1
        '
        Me.lblrange1.AutoSize = True
        Me.lblrange1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblrange1.ForeColor = System.Drawing.Color.Black
        Me.lblrange1.Location = New System.Drawing.Point(94, 41)
        Me.lblrange1.Name = "lblrange1"
        Me.lblrange1.Size = New System.Drawing.Size(45, 18)
        Me.lblrange1.TabIndex = 189
        Me.lblrange1.Text = "Range "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 18)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "Tag 1"
        '
        'LbTo_range_1
        '
        Me.LbTo_range_1.AutoSize = True
        Me.LbTo_range_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbTo_range_1.ForeColor = System.Drawing.Color.Black
        Me.LbTo_range_1.Location = New System.Drawing.Point(287, 41)
        Me.LbTo_range_1.Name = "LbTo_range_1"
        Me.LbTo_range_1.Size = New System.Drawing.Size(22, 18)
        Me.LbTo_range_1.TabIndex = 279
        Me.LbTo_range_1.Text = "To"
        '
        'ProcessOut1degChigh
        '
        Me.ProcessOut1degChigh.DecimalPlaces = 2
        Me.ProcessOut1degChigh.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessOut1degChigh.ForeColor = System.Drawing.Color.Black
        Me.ProcessOut1degChigh.Location = New System.Drawing.Point(316, 39)
        Me.ProcessOut1degChigh.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.ProcessOut1degChigh.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut1degChigh.Name = "ProcessOut1degChigh"
        Me.ProcessOut1degChigh.Size = New System.Drawing.Size(108, 21)
        Me.ProcessOut1degChigh.TabIndex = 17
        Me.ProcessOut1degChigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProcessOut1degClow
        '
        Me.ProcessOut1degClow.DecimalPlaces = 2
        Me.ProcessOut1degClow.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessOut1degClow.ForeColor = System.Drawing.Color.Black
        Me.ProcessOut1degClow.Location = New System.Drawing.Point(170, 39)
        Me.ProcessOut1degClow.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.ProcessOut1degClow.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut1degClow.Name = "ProcessOut1degClow"
        Me.ProcessOut1degClow.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut1degClow.TabIndex = 16
        Me.ProcessOut1degClow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.ForeColor = System.Drawing.Color.Black
        Me.txtTagNumber1.Location = New System.Drawing.Point(49, 152)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.MaxLength = 20
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(178, 20)
        Me.txtTagNumber1.TabIndex = 25
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblfall_1
        '
        Me.lblfall_1.AutoSize = True
        Me.lblfall_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfall_1.ForeColor = System.Drawing.Color.Black
        Me.lblfall_1.Location = New System.Drawing.Point(333, 128)
        Me.lblfall_1.Name = "lblfall_1"
        Me.lblfall_1.Size = New System.Drawing.Size(29, 18)
        Me.lblfall_1.TabIndex = 292
        Me.lblfall_1.Text = "Fall"
        '
        'Damp_Fall_1
        '
        Me.Damp_Fall_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Damp_Fall_1.ForeColor = System.Drawing.Color.Black
        Me.Damp_Fall_1.Location = New System.Drawing.Point(368, 126)
        Me.Damp_Fall_1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.Damp_Fall_1.Name = "Damp_Fall_1"
        Me.Damp_Fall_1.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Fall_1.TabIndex = 24
        Me.Damp_Fall_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDampRise_1
        '
        Me.lblDampRise_1.AutoSize = True
        Me.lblDampRise_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDampRise_1.ForeColor = System.Drawing.Color.Black
        Me.lblDampRise_1.Location = New System.Drawing.Point(235, 128)
        Me.lblDampRise_1.Name = "lblDampRise_1"
        Me.lblDampRise_1.Size = New System.Drawing.Size(35, 18)
        Me.lblDampRise_1.TabIndex = 290
        Me.lblDampRise_1.Text = " Rise"
        Me.lblDampRise_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(4, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 18)
        Me.Label4.TabIndex = 289
        Me.Label4.Text = " Signal"
        '
        'FixedOutputSignal_1
        '
        Me.FixedOutputSignal_1.BackColor = System.Drawing.Color.White
        Me.FixedOutputSignal_1.DecimalPlaces = 3
        Me.FixedOutputSignal_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FixedOutputSignal_1.ForeColor = System.Drawing.Color.Black
        Me.FixedOutputSignal_1.Location = New System.Drawing.Point(353, 152)
        Me.FixedOutputSignal_1.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.FixedOutputSignal_1.Name = "FixedOutputSignal_1"
        Me.FixedOutputSignal_1.Size = New System.Drawing.Size(70, 21)
        Me.FixedOutputSignal_1.TabIndex = 27
        Me.FixedOutputSignal_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetFixedOut_1
        '
        Me.PresetFixedOut_1.AutoSize = True
        Me.PresetFixedOut_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetFixedOut_1.ForeColor = System.Drawing.Color.Black
        Me.PresetFixedOut_1.Location = New System.Drawing.Point(237, 153)
        Me.PresetFixedOut_1.Name = "PresetFixedOut_1"
        Me.PresetFixedOut_1.Size = New System.Drawing.Size(102, 22)
        Me.PresetFixedOut_1.TabIndex = 26
        Me.PresetFixedOut_1.Text = "Fixed Output"
        Me.PresetFixedOut_1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.LabeldampingInfo_2)
        Me.Panel7.Controls.Add(Me.LbTo_range_2)
        Me.Panel7.Controls.Add(Me.lblsource2)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.CboCH2OutputSource)
        Me.Panel7.Controls.Add(Me.lblrange2)
        Me.Panel7.Controls.Add(Me.txtTagNumber2)
        Me.Panel7.Controls.Add(Me.ProcessOut2DegCLow)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.ProcessOut2degChigh)
        Me.Panel7.Controls.Add(Me.lblfall_2)
        Me.Panel7.Controls.Add(Me.Damp_Fall_2)
        Me.Panel7.Controls.Add(Me.lblDampRise_2)
        Me.Panel7.Controls.Add(Me.Damp_rise_2)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.FixedOutputSignal_2)
        Me.Panel7.Controls.Add(Me.PresetFixedOut_2)
        Me.Panel7.Controls.Add(Me.UpDownOut2High)
        Me.Panel7.Controls.Add(Me.UpDownOut2Low)
        Me.Panel7.Controls.Add(Me.lblToSigOut_2)
        Me.Panel7.Controls.Add(Me.Panel5)
        Me.Panel7.Controls.Add(Me.ValueLoadComCH2)
        Me.Panel7.Controls.Add(Me.lblLoadCompCH2)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(537, 277)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(430, 178)
        Me.Panel7.TabIndex = 44
        '
        'LabeldampingInfo_2
        '
        Me.LabeldampingInfo_2.AutoSize = True
        Me.LabeldampingInfo_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabeldampingInfo_2.ForeColor = System.Drawing.Color.Black
        Me.LabeldampingInfo_2.Location = New System.Drawing.Point(172, 128)
        Me.LabeldampingInfo_2.Name = "LabeldampingInfo_2"
        Me.LabeldampingInfo_2.Size = New System.Drawing.Size(56, 18)
        Me.LabeldampingInfo_2.TabIndex = 307
        Me.LabeldampingInfo_2.Text = "Damping"
        Me.LabeldampingInfo_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbTo_range_2
        '
        Me.LbTo_range_2.AutoSize = True
        Me.LbTo_range_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbTo_range_2.ForeColor = System.Drawing.Color.Black
        Me.LbTo_range_2.Location = New System.Drawing.Point(285, 41)
        Me.LbTo_range_2.Name = "LbTo_range_2"
        Me.LbTo_range_2.Size = New System.Drawing.Size(22, 18)
        Me.LbTo_range_2.TabIndex = 306
        Me.LbTo_range_2.Text = "To"
        '
        'lblsource2
        '
        Me.lblsource2.AutoSize = True
        Me.lblsource2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsource2.Location = New System.Drawing.Point(94, 7)
        Me.lblsource2.Name = "lblsource2"
        Me.lblsource2.Size = New System.Drawing.Size(46, 18)
        Me.lblsource2.TabIndex = 305
        Me.lblsource2.Text = "Source"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(7, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 18)
        Me.Label23.TabIndex = 304
        Me.Label23.Text = "CH2 Out"
        '
        'CboCH2OutputSource
        '
        Me.CboCH2OutputSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCH2OutputSource.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCH2OutputSource.ForeColor = System.Drawing.Color.Black
        Me.CboCH2OutputSource.FormattingEnabled = True
        Me.CboCH2OutputSource.Items.AddRange(New Object() {"PROFILE A ", "PROFILE B ", "(PROFILE A + PROFILE B)", "Average (PROFILE A, PROFILE B)", "(PROFILE A - PROFILE B)", "Unsigned (PROFILE A - PROFILE B)", "Highest (PROFILE A or PROFILE B)", "Lowest (PROFILE A or PROFILE B)"})
        Me.CboCH2OutputSource.Location = New System.Drawing.Point(149, 4)
        Me.CboCH2OutputSource.MaxDropDownItems = 16
        Me.CboCH2OutputSource.Name = "CboCH2OutputSource"
        Me.CboCH2OutputSource.Size = New System.Drawing.Size(273, 26)
        Me.CboCH2OutputSource.TabIndex = 45
        '
        'lblrange2
        '
        Me.lblrange2.AutoSize = True
        Me.lblrange2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblrange2.ForeColor = System.Drawing.Color.Black
        Me.lblrange2.Location = New System.Drawing.Point(94, 41)
        Me.lblrange2.Name = "lblrange2"
        Me.lblrange2.Size = New System.Drawing.Size(41, 18)
        Me.lblrange2.TabIndex = 299
        Me.lblrange2.Text = "Range"
        '
        'txtTagNumber2
        '
        Me.txtTagNumber2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber2.ForeColor = System.Drawing.Color.Black
        Me.txtTagNumber2.Location = New System.Drawing.Point(49, 152)
        Me.txtTagNumber2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber2.MaxLength = 20
        Me.txtTagNumber2.Name = "txtTagNumber2"
        Me.txtTagNumber2.Size = New System.Drawing.Size(176, 20)
        Me.txtTagNumber2.TabIndex = 55
        Me.txtTagNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProcessOut2DegCLow
        '
        Me.ProcessOut2DegCLow.DecimalPlaces = 2
        Me.ProcessOut2DegCLow.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessOut2DegCLow.ForeColor = System.Drawing.Color.Black
        Me.ProcessOut2DegCLow.Location = New System.Drawing.Point(170, 39)
        Me.ProcessOut2DegCLow.Maximum = New Decimal(New Integer() {20000000, 0, 0, 0})
        Me.ProcessOut2DegCLow.Minimum = New Decimal(New Integer() {20000000, 0, 0, -2147483648})
        Me.ProcessOut2DegCLow.Name = "ProcessOut2DegCLow"
        Me.ProcessOut2DegCLow.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut2DegCLow.TabIndex = 46
        Me.ProcessOut2DegCLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 302
        Me.Label3.Text = "Tag 2"
        '
        'ProcessOut2degChigh
        '
        Me.ProcessOut2degChigh.DecimalPlaces = 2
        Me.ProcessOut2degChigh.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessOut2degChigh.ForeColor = System.Drawing.Color.Black
        Me.ProcessOut2degChigh.Location = New System.Drawing.Point(316, 39)
        Me.ProcessOut2degChigh.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.ProcessOut2degChigh.Minimum = New Decimal(New Integer() {2000000, 0, 0, -2147483648})
        Me.ProcessOut2degChigh.Name = "ProcessOut2degChigh"
        Me.ProcessOut2degChigh.Size = New System.Drawing.Size(109, 21)
        Me.ProcessOut2degChigh.TabIndex = 47
        Me.ProcessOut2degChigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblfall_2
        '
        Me.lblfall_2.AutoSize = True
        Me.lblfall_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfall_2.ForeColor = System.Drawing.Color.Black
        Me.lblfall_2.Location = New System.Drawing.Point(333, 128)
        Me.lblfall_2.Name = "lblfall_2"
        Me.lblfall_2.Size = New System.Drawing.Size(29, 18)
        Me.lblfall_2.TabIndex = 296
        Me.lblfall_2.Text = "Fall"
        '
        'Damp_Fall_2
        '
        Me.Damp_Fall_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Damp_Fall_2.ForeColor = System.Drawing.Color.Black
        Me.Damp_Fall_2.Location = New System.Drawing.Point(368, 126)
        Me.Damp_Fall_2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.Damp_Fall_2.Name = "Damp_Fall_2"
        Me.Damp_Fall_2.Size = New System.Drawing.Size(55, 21)
        Me.Damp_Fall_2.TabIndex = 54
        Me.Damp_Fall_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDampRise_2
        '
        Me.lblDampRise_2.AutoSize = True
        Me.lblDampRise_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDampRise_2.ForeColor = System.Drawing.Color.Black
        Me.lblDampRise_2.Location = New System.Drawing.Point(235, 128)
        Me.lblDampRise_2.Name = "lblDampRise_2"
        Me.lblDampRise_2.Size = New System.Drawing.Size(31, 18)
        Me.lblDampRise_2.TabIndex = 294
        Me.lblDampRise_2.Text = "Rise"
        '
        'Damp_rise_2
        '
        Me.Damp_rise_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Damp_rise_2.ForeColor = System.Drawing.Color.Black
        Me.Damp_rise_2.Location = New System.Drawing.Point(272, 126)
        Me.Damp_rise_2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.Damp_rise_2.Name = "Damp_rise_2"
        Me.Damp_rise_2.Size = New System.Drawing.Size(55, 21)
        Me.Damp_rise_2.TabIndex = 53
        Me.Damp_rise_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 18)
        Me.Label7.TabIndex = 291
        Me.Label7.Text = "Signal"
        '
        'FixedOutputSignal_2
        '
        Me.FixedOutputSignal_2.BackColor = System.Drawing.Color.White
        Me.FixedOutputSignal_2.DecimalPlaces = 3
        Me.FixedOutputSignal_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FixedOutputSignal_2.ForeColor = System.Drawing.Color.Black
        Me.FixedOutputSignal_2.Location = New System.Drawing.Point(353, 152)
        Me.FixedOutputSignal_2.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.FixedOutputSignal_2.Name = "FixedOutputSignal_2"
        Me.FixedOutputSignal_2.Size = New System.Drawing.Size(69, 21)
        Me.FixedOutputSignal_2.TabIndex = 57
        Me.FixedOutputSignal_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetFixedOut_2
        '
        Me.PresetFixedOut_2.AutoSize = True
        Me.PresetFixedOut_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetFixedOut_2.ForeColor = System.Drawing.Color.Black
        Me.PresetFixedOut_2.Location = New System.Drawing.Point(237, 153)
        Me.PresetFixedOut_2.Name = "PresetFixedOut_2"
        Me.PresetFixedOut_2.Size = New System.Drawing.Size(102, 22)
        Me.PresetFixedOut_2.TabIndex = 56
        Me.PresetFixedOut_2.Text = "Fixed Output"
        Me.PresetFixedOut_2.UseVisualStyleBackColor = True
        '
        'lblToSigOut_2
        '
        Me.lblToSigOut_2.AutoSize = True
        Me.lblToSigOut_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToSigOut_2.ForeColor = System.Drawing.Color.Black
        Me.lblToSigOut_2.Location = New System.Drawing.Point(147, 95)
        Me.lblToSigOut_2.Name = "lblToSigOut_2"
        Me.lblToSigOut_2.Size = New System.Drawing.Size(22, 18)
        Me.lblToSigOut_2.TabIndex = 197
        Me.lblToSigOut_2.Text = "To"
        '
        'cboProfileASource
        '
        Me.cboProfileASource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfileASource.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProfileASource.ForeColor = System.Drawing.Color.Black
        Me.cboProfileASource.FormattingEnabled = True
        Me.cboProfileASource.Items.AddRange(New Object() {"CH1 ", "CH2 ", "(CH1 + CH2)", "Average (CH1,CH2) ", "(CH1 - CH2)", "Unsigned  (CH1 - CH2)", "Highest (CH1 or CH2)", "Lowest (CH1 or CH2)", "CH1 on fail CH2 ", "CH2 on fail CH1 ", "(CH1<SP1)  = CH1 else CH2", "(CH1>SP1)  = CH1 else CH2", "(CH2<SP2)  = CH2 else CH1", "(CH2>SP2)  = CH2 else CH1", "CH1 on fail SP1", "CH2 on fail SP2"})
        Me.cboProfileASource.Location = New System.Drawing.Point(108, 3)
        Me.cboProfileASource.MaxDropDownItems = 16
        Me.cboProfileASource.Name = "cboProfileASource"
        Me.cboProfileASource.Size = New System.Drawing.Size(181, 26)
        Me.cboProfileASource.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 18)
        Me.Label10.TabIndex = 189
        Me.Label10.Text = "Profile A"
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        Me.DataGridChannel1.AllowUserToResizeColumns = False
        Me.DataGridChannel1.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Format = "n2"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridChannel1.Location = New System.Drawing.Point(6, 62)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridChannel1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridChannel1.Size = New System.Drawing.Size(281, 111)
        Me.DataGridChannel1.TabIndex = 15
        '
        'panel1Profile
        '
        Me.panel1Profile.BackColor = System.Drawing.Color.AliceBlue
        Me.panel1Profile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1Profile.Controls.Add(Me.DataGridChannel1)
        Me.panel1Profile.Controls.Add(Me.Label8)
        Me.panel1Profile.Controls.Add(Me.Label32)
        Me.panel1Profile.Controls.Add(Me.txtIn1ProcessUnits)
        Me.panel1Profile.Controls.Add(Me.segments1)
        Me.panel1Profile.Controls.Add(Me.cboProfileASource)
        Me.panel1Profile.Controls.Add(Me.Label10)
        Me.panel1Profile.Controls.Add(Me.lblsegments1)
        Me.panel1Profile.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel1Profile.Location = New System.Drawing.Point(237, 29)
        Me.panel1Profile.Name = "panel1Profile"
        Me.panel1Profile.Size = New System.Drawing.Size(294, 178)
        Me.panel1Profile.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(78, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 18)
        Me.Label8.TabIndex = 293
        Me.Label8.Text = "In"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label32.Location = New System.Drawing.Point(110, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(61, 18)
        Me.Label32.TabIndex = 292
        Me.Label32.Text = "Units Out"
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtIn1ProcessUnits.ForeColor = System.Drawing.Color.Red
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(175, 35)
        Me.txtIn1ProcessUnits.MaxLength = 8
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(114, 21)
        Me.txtIn1ProcessUnits.TabIndex = 14
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'segments1
        '
        Me.segments1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments1.ForeColor = System.Drawing.Color.Red
        Me.segments1.Location = New System.Drawing.Point(58, 35)
        Me.segments1.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments1.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments1.Name = "segments1"
        Me.segments1.Size = New System.Drawing.Size(38, 21)
        Me.segments1.TabIndex = 13
        Me.segments1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblsegments1
        '
        Me.lblsegments1.AutoSize = True
        Me.lblsegments1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsegments1.Location = New System.Drawing.Point(18, 38)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(31, 18)
        Me.lblsegments1.TabIndex = 250
        Me.lblsegments1.Text = "Seg."
        '
        'panel2Profile
        '
        Me.panel2Profile.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.panel2Profile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel2Profile.Controls.Add(Me.DataGridChannel2)
        Me.panel2Profile.Controls.Add(Me.Label19)
        Me.panel2Profile.Controls.Add(Me.Label34)
        Me.panel2Profile.Controls.Add(Me.Label33)
        Me.panel2Profile.Controls.Add(Me.cboProfileBSource)
        Me.panel2Profile.Controls.Add(Me.txtIn2Processunits)
        Me.panel2Profile.Controls.Add(Me.segments2)
        Me.panel2Profile.Controls.Add(Me.Label13)
        Me.panel2Profile.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel2Profile.Location = New System.Drawing.Point(237, 277)
        Me.panel2Profile.Name = "panel2Profile"
        Me.panel2Profile.Size = New System.Drawing.Size(294, 178)
        Me.panel2Profile.TabIndex = 39
        '
        'DataGridChannel2
        '
        Me.DataGridChannel2.AllowUserToAddRows = False
        Me.DataGridChannel2.AllowUserToDeleteRows = False
        Me.DataGridChannel2.AllowUserToResizeColumns = False
        Me.DataGridChannel2.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridChannel2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridChannel2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridChannel2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridChannel2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.Format = "n2"
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridChannel2.Location = New System.Drawing.Point(6, 63)
        Me.DataGridChannel2.Name = "DataGridChannel2"
        Me.DataGridChannel2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DataGridChannel2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridChannel2.Size = New System.Drawing.Size(281, 111)
        Me.DataGridChannel2.TabIndex = 43
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(78, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 18)
        Me.Label19.TabIndex = 299
        Me.Label19.Text = "In"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.Point(110, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 18)
        Me.Label34.TabIndex = 298
        Me.Label34.Text = "Units Out "
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.Point(18, 38)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 18)
        Me.Label33.TabIndex = 297
        Me.Label33.Text = "Seg."
        '
        'cboProfileBSource
        '
        Me.cboProfileBSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfileBSource.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProfileBSource.ForeColor = System.Drawing.Color.Black
        Me.cboProfileBSource.FormattingEnabled = True
        Me.cboProfileBSource.Items.AddRange(New Object() {"CH1 ", "CH2 ", "(CH1 + CH2)", "Average (CH1,CH2) ", "(CH1 - CH2)", "Unsigned  (CH1 - CH2)", "Highest (CH1 or CH2)", "Lowest (CH1 or CH2)", "CH1 on fail CH2 ", "CH2 on fail CH1 ", "(CH1<SP1)  = CH1 else CH2", "(CH1>SP1)  = CH1 else CH2", "(CH2<SP2)  = CH2 else CH1", "(CH2>SP2)  = CH2 else CH1", "CH1 on fail SP1", "CH2 on fail SP2"})
        Me.cboProfileBSource.Location = New System.Drawing.Point(108, 3)
        Me.cboProfileBSource.MaxDropDownItems = 16
        Me.cboProfileBSource.Name = "cboProfileBSource"
        Me.cboProfileBSource.Size = New System.Drawing.Size(181, 26)
        Me.cboProfileBSource.TabIndex = 40
        '
        'txtIn2Processunits
        '
        Me.txtIn2Processunits.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn2Processunits.ForeColor = System.Drawing.Color.Red
        Me.txtIn2Processunits.Location = New System.Drawing.Point(175, 35)
        Me.txtIn2Processunits.MaxLength = 8
        Me.txtIn2Processunits.Name = "txtIn2Processunits"
        Me.txtIn2Processunits.Size = New System.Drawing.Size(114, 21)
        Me.txtIn2Processunits.TabIndex = 42
        Me.txtIn2Processunits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'segments2
        '
        Me.segments2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments2.ForeColor = System.Drawing.Color.Red
        Me.segments2.Location = New System.Drawing.Point(58, 35)
        Me.segments2.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments2.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments2.Name = "segments2"
        Me.segments2.Size = New System.Drawing.Size(38, 21)
        Me.segments2.TabIndex = 41
        Me.segments2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments2.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(4, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 18)
        Me.Label13.TabIndex = 253
        Me.Label13.Text = "Profile B"
        '
        'CH1Data
        '
        Me.CH1Data.Controls.Add(Me.Panel11)
        Me.CH1Data.Controls.Add(Me.Panel12)
        Me.CH1Data.Controls.Add(Me.panelmA1)
        Me.CH1Data.Controls.Add(Me.PanelMonitor)
        Me.CH1Data.Location = New System.Drawing.Point(2, 214)
        Me.CH1Data.Name = "CH1Data"
        Me.CH1Data.Size = New System.Drawing.Size(965, 60)
        Me.CH1Data.TabIndex = 292
        '
        'Panel11
        '
        Me.Panel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel11.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.Profile_out_1)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.profile_in_1)
        Me.Panel11.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(235, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(294, 53)
        Me.Panel11.TabIndex = 285
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 18)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "Profile A Out"
        '
        'Profile_out_1
        '
        Me.Profile_out_1.BackColor = System.Drawing.Color.White
        Me.Profile_out_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Profile_out_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_out_1.ForeColor = System.Drawing.Color.Red
        Me.Profile_out_1.Location = New System.Drawing.Point(92, 28)
        Me.Profile_out_1.Name = "Profile_out_1"
        Me.Profile_out_1.Size = New System.Drawing.Size(189, 22)
        Me.Profile_out_1.TabIndex = 159
        Me.Profile_out_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 18)
        Me.Label15.TabIndex = 157
        Me.Label15.Text = "Profile A In"
        '
        'profile_in_1
        '
        Me.profile_in_1.BackColor = System.Drawing.Color.White
        Me.profile_in_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.profile_in_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.profile_in_1.ForeColor = System.Drawing.Color.Green
        Me.profile_in_1.Location = New System.Drawing.Point(92, 2)
        Me.profile_in_1.Name = "profile_in_1"
        Me.profile_in_1.Size = New System.Drawing.Size(189, 22)
        Me.profile_in_1.TabIndex = 154
        Me.profile_in_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel12
        '
        Me.Panel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel12.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblCH1_CJ)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.Sensor_1)
        Me.Panel12.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel12.Location = New System.Drawing.Point(0, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(229, 53)
        Me.Panel12.TabIndex = 284
        '
        'lblCH1_CJ
        '
        Me.lblCH1_CJ.BackColor = System.Drawing.Color.White
        Me.lblCH1_CJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCH1_CJ.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1_CJ.ForeColor = System.Drawing.Color.Blue
        Me.lblCH1_CJ.Location = New System.Drawing.Point(130, 23)
        Me.lblCH1_CJ.Name = "lblCH1_CJ"
        Me.lblCH1_CJ.Size = New System.Drawing.Size(84, 22)
        Me.lblCH1_CJ.TabIndex = 155
        Me.lblCH1_CJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(127, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 18)
        Me.Label12.TabIndex = 154
        Me.Label12.Text = "CH1 Ambient"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(3, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 18)
        Me.Label40.TabIndex = 153
        Me.Label40.Text = "CH1 Sensor"
        '
        'Sensor_1
        '
        Me.Sensor_1.BackColor = System.Drawing.Color.White
        Me.Sensor_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sensor_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor_1.ForeColor = System.Drawing.Color.Blue
        Me.Sensor_1.Location = New System.Drawing.Point(6, 23)
        Me.Sensor_1.Name = "Sensor_1"
        Me.Sensor_1.Size = New System.Drawing.Size(108, 22)
        Me.Sensor_1.TabIndex = 152
        Me.Sensor_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelmA1
        '
        Me.panelmA1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelmA1.BackColor = System.Drawing.Color.AliceBlue
        Me.panelmA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelmA1.Controls.Add(Me.Label36)
        Me.panelmA1.Controls.Add(Me.PV_Out_1)
        Me.panelmA1.Controls.Add(Me.SignalOut_1)
        Me.panelmA1.Controls.Add(Me.Label45)
        Me.panelmA1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelmA1.Location = New System.Drawing.Point(535, 3)
        Me.panelmA1.Name = "panelmA1"
        Me.panelmA1.Size = New System.Drawing.Size(278, 54)
        Me.panelmA1.TabIndex = 185
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(7, 5)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 18)
        Me.Label36.TabIndex = 149
        Me.Label36.Text = "CH1 Out "
        '
        'PV_Out_1
        '
        Me.PV_Out_1.BackColor = System.Drawing.Color.White
        Me.PV_Out_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_Out_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_Out_1.ForeColor = System.Drawing.Color.Black
        Me.PV_Out_1.Location = New System.Drawing.Point(123, 3)
        Me.PV_Out_1.Name = "PV_Out_1"
        Me.PV_Out_1.Size = New System.Drawing.Size(148, 22)
        Me.PV_Out_1.TabIndex = 148
        Me.PV_Out_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SignalOut_1
        '
        Me.SignalOut_1.BackColor = System.Drawing.Color.White
        Me.SignalOut_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SignalOut_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignalOut_1.ForeColor = System.Drawing.Color.Black
        Me.SignalOut_1.Location = New System.Drawing.Point(123, 28)
        Me.SignalOut_1.Name = "SignalOut_1"
        Me.SignalOut_1.Size = New System.Drawing.Size(148, 22)
        Me.SignalOut_1.TabIndex = 147
        Me.SignalOut_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(6, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(91, 18)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "CH1 Signal Out"
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMonitor.Controls.Add(Me.Label44)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(819, 3)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(146, 53)
        Me.PanelMonitor.TabIndex = 191
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(4, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(67, 19)
        Me.Label44.TabIndex = 155
        Me.Label44.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Location = New System.Drawing.Point(77, 1)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(58, 20)
        Me.ScanRate.TabIndex = 58
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonScreen.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScreen.Image = CType(resources.GetObject("ButtonScreen.Image"), System.Drawing.Image)
        Me.ButtonScreen.Location = New System.Drawing.Point(91, 27)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonHalt.Image = CType(resources.GetObject("ButtonHalt.Image"), System.Drawing.Image)
        Me.ButtonHalt.Location = New System.Drawing.Point(91, 26)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 22)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'CH2Data
        '
        Me.CH2Data.Controls.Add(Me.Panel2)
        Me.CH2Data.Controls.Add(Me.Panel1)
        Me.CH2Data.Controls.Add(Me.Panel14)
        Me.CH2Data.Controls.Add(Me.Panel15)
        Me.CH2Data.Location = New System.Drawing.Point(0, 458)
        Me.CH2Data.Name = "CH2Data"
        Me.CH2Data.Size = New System.Drawing.Size(967, 60)
        Me.CH2Data.TabIndex = 293
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SelectedPreset)
        Me.Panel2.Location = New System.Drawing.Point(821, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(146, 57)
        Me.Panel2.TabIndex = 289
        '
        'SelectedPreset
        '
        Me.SelectedPreset.Location = New System.Drawing.Point(52, 2)
        Me.SelectedPreset.Name = "SelectedPreset"
        Me.SelectedPreset.Size = New System.Drawing.Size(50, 54)
        Me.SelectedPreset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SelectedPreset.TabIndex = 0
        Me.SelectedPreset.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Profile_out_2)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.profile_in_2)
        Me.Panel1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(237, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(294, 53)
        Me.Panel1.TabIndex = 285
        '
        'Profile_out_2
        '
        Me.Profile_out_2.BackColor = System.Drawing.Color.White
        Me.Profile_out_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Profile_out_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_out_2.ForeColor = System.Drawing.Color.Red
        Me.Profile_out_2.Location = New System.Drawing.Point(92, 27)
        Me.Profile_out_2.Name = "Profile_out_2"
        Me.Profile_out_2.Size = New System.Drawing.Size(189, 22)
        Me.Profile_out_2.TabIndex = 158
        Me.Profile_out_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 21)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "Profile B Out"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 21)
        Me.Label18.TabIndex = 156
        Me.Label18.Text = "Profile B In"
        '
        'profile_in_2
        '
        Me.profile_in_2.BackColor = System.Drawing.Color.White
        Me.profile_in_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.profile_in_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.profile_in_2.ForeColor = System.Drawing.Color.Green
        Me.profile_in_2.Location = New System.Drawing.Point(92, 3)
        Me.profile_in_2.Name = "profile_in_2"
        Me.profile_in_2.Size = New System.Drawing.Size(189, 22)
        Me.profile_in_2.TabIndex = 154
        Me.profile_in_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel14
        '
        Me.Panel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label16)
        Me.Panel14.Controls.Add(Me.lblCH2_CJ)
        Me.Panel14.Controls.Add(Me.Label14)
        Me.Panel14.Controls.Add(Me.Sensor_2)
        Me.Panel14.Controls.Add(Me.lblProcessID2)
        Me.Panel14.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel14.Location = New System.Drawing.Point(2, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(229, 53)
        Me.Panel14.TabIndex = 284
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(127, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 18)
        Me.Label16.TabIndex = 157
        Me.Label16.Text = "CH2 Ambient"
        '
        'lblCH2_CJ
        '
        Me.lblCH2_CJ.BackColor = System.Drawing.Color.White
        Me.lblCH2_CJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCH2_CJ.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2_CJ.ForeColor = System.Drawing.Color.Blue
        Me.lblCH2_CJ.Location = New System.Drawing.Point(130, 23)
        Me.lblCH2_CJ.Name = "lblCH2_CJ"
        Me.lblCH2_CJ.Size = New System.Drawing.Size(84, 22)
        Me.lblCH2_CJ.TabIndex = 156
        Me.lblCH2_CJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 18)
        Me.Label14.TabIndex = 153
        Me.Label14.Text = "CH2 Sensor"
        '
        'Sensor_2
        '
        Me.Sensor_2.BackColor = System.Drawing.Color.White
        Me.Sensor_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sensor_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor_2.ForeColor = System.Drawing.Color.Blue
        Me.Sensor_2.Location = New System.Drawing.Point(5, 23)
        Me.Sensor_2.Name = "Sensor_2"
        Me.Sensor_2.Size = New System.Drawing.Size(109, 22)
        Me.Sensor_2.TabIndex = 152
        Me.Sensor_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProcessID2
        '
        Me.lblProcessID2.AutoSize = True
        Me.lblProcessID2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessID2.ForeColor = System.Drawing.Color.Black
        Me.lblProcessID2.Location = New System.Drawing.Point(3, 50)
        Me.lblProcessID2.Name = "lblProcessID2"
        Me.lblProcessID2.Size = New System.Drawing.Size(29, 18)
        Me.lblProcessID2.TabIndex = 148
        Me.lblProcessID2.Text = " CJ "
        '
        'Panel15
        '
        Me.Panel15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label38)
        Me.Panel15.Controls.Add(Me.PV_Out_2)
        Me.Panel15.Controls.Add(Me.Label21)
        Me.Panel15.Controls.Add(Me.SignalOut_2)
        Me.Panel15.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel15.Location = New System.Drawing.Point(537, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(278, 53)
        Me.Panel15.TabIndex = 185
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(7, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 18)
        Me.Label38.TabIndex = 153
        Me.Label38.Text = "CH2 Out "
        '
        'PV_Out_2
        '
        Me.PV_Out_2.BackColor = System.Drawing.Color.White
        Me.PV_Out_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_Out_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_Out_2.ForeColor = System.Drawing.Color.Black
        Me.PV_Out_2.Location = New System.Drawing.Point(123, 0)
        Me.PV_Out_2.Name = "PV_Out_2"
        Me.PV_Out_2.Size = New System.Drawing.Size(148, 22)
        Me.PV_Out_2.TabIndex = 152
        Me.PV_Out_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(5, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 18)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "CH2 Signal Out"
        '
        'SignalOut_2
        '
        Me.SignalOut_2.BackColor = System.Drawing.Color.White
        Me.SignalOut_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SignalOut_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignalOut_2.ForeColor = System.Drawing.Color.Black
        Me.SignalOut_2.Location = New System.Drawing.Point(123, 25)
        Me.SignalOut_2.Name = "SignalOut_2"
        Me.SignalOut_2.Size = New System.Drawing.Size(148, 22)
        Me.SignalOut_2.TabIndex = 147
        Me.SignalOut_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'Timer6
        '
        Me.Timer6.Interval = 300
        '
        'VALNOTRA1720A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(971, 519)
        Me.Controls.Add(Me.CH2Data)
        Me.Controls.Add(Me.CH1Data)
        Me.Controls.Add(Me.panel2Profile)
        Me.Controls.Add(Me.panel1Profile)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.panelCH1Output)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1sensor)
        Me.Controls.Add(Me.Panel2Sensor)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1720A"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1720 - DIN RAIL MOUNTED DUAL CHANNEL TEMPERATURE CONDITIONER"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1sensor.ResumeLayout(False)
        Me.Panel1sensor.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PanelSensorFail_1.ResumeLayout(False)
        Me.PanelSensorFail_1.PerformLayout()
        CType(Me.SlideWireValue_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetCH1InputC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffsetCH1degC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Damp_Rise_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2Sensor.ResumeLayout(False)
        Me.Panel2Sensor.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.PanelSensorFail_2.ResumeLayout(False)
        Me.PanelSensorFail_2.PerformLayout()
        CType(Me.SlideWireValue_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetCH2InputC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffsetCH2degC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panelCH1Output.ResumeLayout(False)
        Me.panelCH1Output.PerformLayout()
        CType(Me.ProcessOut1degChigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut1degClow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Damp_Fall_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FixedOutputSignal_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.ProcessOut2DegCLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut2degChigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Damp_Fall_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Damp_rise_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FixedOutputSignal_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1Profile.ResumeLayout(False)
        Me.panel1Profile.PerformLayout()
        CType(Me.segments1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2Profile.ResumeLayout(False)
        Me.panel2Profile.PerformLayout()
        CType(Me.DataGridChannel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.segments2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CH1Data.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.panelmA1.ResumeLayout(False)
        Me.panelmA1.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CH2Data.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.SelectedPreset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
