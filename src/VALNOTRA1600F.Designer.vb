Partial Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataSet1 As Data.DataSet
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelChASensor As System.Windows.Forms.Panel
    Friend WithEvents SignalType_A As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Excitation_A As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Sensors As System.Windows.Forms.TabPage
    Friend WithEvents Rate As System.Windows.Forms.TabPage
    Friend WithEvents PanelRateB As System.Windows.Forms.Panel
    Friend WithEvents ProcessHigh_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProcessLow_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_b_2 As System.Windows.Forms.Label
    Friend WithEvents Label_b_1 As System.Windows.Forms.Label
    Friend WithEvents SignalInHigh_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHigh_B As System.Windows.Forms.Label
    Friend WithEvents SignalInLow_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_LowB As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Totals As System.Windows.Forms.TabPage
    Friend WithEvents Maths As System.Windows.Forms.TabPage
    Friend WithEvents Relay As System.Windows.Forms.TabPage
    Friend WithEvents AnaOut As System.Windows.Forms.TabPage
    Friend WithEvents PanelPulse As System.Windows.Forms.Panel
    Friend WithEvents RelaySetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents SignalOutLow As System.Windows.Forms.NumericUpDown

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PanelChASensor = New System.Windows.Forms.Panel()
        Me.SignalType_A = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Excitation_A = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Sensors = New System.Windows.Forms.TabPage()
        Me.Rate = New System.Windows.Forms.TabPage()
        Me.PanelRateB = New System.Windows.Forms.Panel()
        Me.ProcessHigh_B = New System.Windows.Forms.NumericUpDown()
        Me.ProcessLow_B = New System.Windows.Forms.NumericUpDown()
        Me.Label_b_2 = New System.Windows.Forms.Label()
        Me.Label_b_1 = New System.Windows.Forms.Label()
        Me.SignalInHigh_B = New System.Windows.Forms.NumericUpDown()
        Me.LabelHigh_B = New System.Windows.Forms.Label()
        Me.SignalInLow_B = New System.Windows.Forms.NumericUpDown()
        Me.Label_LowB = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Totals = New System.Windows.Forms.TabPage()
        Me.Maths = New System.Windows.Forms.TabPage()
        Me.Relay = New System.Windows.Forms.TabPage()
        Me.AnaOut = New System.Windows.Forms.TabPage()
        Me.PanelPulse = New System.Windows.Forms.Panel()
        Me.RelaySetpoint = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SignalOutLow = New System.Windows.Forms.NumericUpDown()
        Me.BipolarVoltsOut = New System.Windows.Forms.RadioButton()
        Me.SignalOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.VoltsOut = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mAOut = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.OutputSource = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ProcessOutLow = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TagNumber = New System.Windows.Forms.TextBox()
        Me.lblProcessOutUnits = New System.Windows.Forms.Label()
        Me.ProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.PanelChBSensor = New System.Windows.Forms.Panel()
        Me.SignalType_B = New System.Windows.Forms.ComboBox()
        Me.lblsensorbtype = New System.Windows.Forms.Label()
        Me.PanelRateA = New System.Windows.Forms.Panel()
        Me.ProcessHigh_A = New System.Windows.Forms.NumericUpDown()
        Me.ProcessLow_A = New System.Windows.Forms.NumericUpDown()
        Me.Label_A_2 = New System.Windows.Forms.Label()
        Me.Label_A_1 = New System.Windows.Forms.Label()
        Me.SignalInHigh_A = New System.Windows.Forms.NumericUpDown()
        Me.LabelHigh_A = New System.Windows.Forms.Label()
        Me.SignalInLow_A = New System.Windows.Forms.NumericUpDown()
        Me.Label_lowA = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PanelTotalA = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TotalReset_A = New System.Windows.Forms.NumericUpDown()
        Me.totalUnits = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.totalstart_A = New System.Windows.Forms.NumericUpDown()
        Me.CountDown_A = New System.Windows.Forms.RadioButton()
        Me.CountUp_A = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TimeBase_A = New System.Windows.Forms.ComboBox()
        Me.Divisor_A = New System.Windows.Forms.NumericUpDown()
        Me.Factor_A = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelTotalB = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.totalreset_B = New System.Windows.Forms.NumericUpDown()
        Me.TotalStart_B = New System.Windows.Forms.NumericUpDown()
        Me.CountDown_B = New System.Windows.Forms.RadioButton()
        Me.CountUp_B = New System.Windows.Forms.RadioButton()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TimeBase_B = New System.Windows.Forms.ComboBox()
        Me.Divisor_B = New System.Windows.Forms.NumericUpDown()
        Me.Factor_B = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.CutHigh_A = New System.Windows.Forms.NumericUpDown()
        Me.CutLow_A = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SampleTime_A = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.sampletime_B = New System.Windows.Forms.ComboBox()
        Me.lblsensorbmode = New System.Windows.Forms.Label()
        Me.CutHigh_B = New System.Windows.Forms.NumericUpDown()
        Me.cutlow_B = New System.Windows.Forms.NumericUpDown()
        Me.lblsensorbcuthigh = New System.Windows.Forms.Label()
        Me.lblsensorbcutlow = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RateUnits_A = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.PanelFunction = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.RateFunction = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RelayActions = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LabelSetpoint = New System.Windows.Forms.Label()
        Me.LabelRelaySource = New System.Windows.Forms.Label()
        Me.RelaySource = New System.Windows.Forms.ComboBox()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.ranelReset = New System.Windows.Forms.Panel()
        Me.ResetAllTotals = New System.Windows.Forms.Button()
        Me.ResetTotalB = New System.Windows.Forms.Button()
        Me.ResetTotalA = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OutSignal = New System.Windows.Forms.Label()
        Me.PanelFunctions = New System.Windows.Forms.Panel()
        Me.RateFunction_Data = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.PanelChBLiveData = New System.Windows.Forms.Panel()
        Me.Frequency_B = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.total_B = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.rate_B = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.PanelChALiveData = New System.Windows.Forms.Panel()
        Me.Frequency_A = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.rate_A = New System.Windows.Forms.Label()
        Me.total_A = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.TotalFunction_Data = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TotalFunction = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.TotalFunctionData = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.lblRelayUnits1 = New System.Windows.Forms.Label()
        Me.PanelPulseAction = New System.Windows.Forms.Panel()
        Me.PanelTripAction = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.PulseDuration = New System.Windows.Forms.NumericUpDown()
        Me.LabelPulse = New System.Windows.Forms.Label()
        Me.RelayHyst = New System.Windows.Forms.NumericUpDown()
        Me.LabelHyst = New System.Windows.Forms.Label()
        Me.BatchReset = New System.Windows.Forms.NumericUpDown()
        Me.lblRelayUnits2 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblchbunits1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panelbatchcounter = New System.Windows.Forms.Panel()
        Me.ResetRelay = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.cboSelectInputType = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PanelControl = New System.Windows.Forms.Panel()
        Me.rstRelay = New System.Windows.Forms.CheckBox()
        Me.rstBatch = New System.Windows.Forms.CheckBox()
        Me.RstTotalA = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ControlActiveAction = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TotalReset_A_count_down = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.totalreset_B_count_down = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CountActions = New System.Windows.Forms.ComboBox()
        Me.CountHalted_A = New System.Windows.Forms.RadioButton()
        Me.CountHalted_B = New System.Windows.Forms.RadioButton()
        Me.SetPresetA = New System.Windows.Forms.CheckBox()
        Me.PresetA = New System.Windows.Forms.NumericUpDown()
        Me.PresetB = New System.Windows.Forms.NumericUpDown()
        Me.SetPresetB = New System.Windows.Forms.CheckBox()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.KfactorA = New System.Windows.Forms.NumericUpDown()
        Me.KfactorB = New System.Windows.Forms.NumericUpDown()
        Me.Use_K_factor_A = New System.Windows.Forms.CheckBox()
        Me.Low_labelA = New System.Windows.Forms.Label()
        Me.Low_labelB = New System.Windows.Forms.Label()
        Me.CheckBoxUserLin_A = New System.Windows.Forms.CheckBox()
        Me.Panel_User_Lin_A = New System.Windows.Forms.Panel()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.NoCorrectionPoints = New System.Windows.Forms.NumericUpDown()
        Me.lblsegments1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ButtonPreset10_0V_1 = New System.Windows.Forms.Button()
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset0_0V_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_10_0V_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_0_0V_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset0_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal10_0V_1 = New System.Windows.Forms.Button()
        Me.ButtonCal0_0V_1 = New System.Windows.Forms.Button()
        Me.ButtonCal19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal0_5mA_1 = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.ButtonReadHistory = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.turbineOperationalTime = New System.Windows.Forms.Label()
        Me.PanelCalibration = New System.Windows.Forms.Panel()
        Me.OperationalTime = New System.Windows.Forms.Label()
        Me.Labeloptime = New System.Windows.Forms.Label()
        Me.sensorBmaxFreq = New System.Windows.Forms.Label()
        Me.SensorAMaxfreq = New System.Windows.Forms.Label()
        Me.History = New System.Windows.Forms.TabPage()
        Me.ButtonresetHistory = New System.Windows.Forms.Button()
        Me.SoftwareVersion = New System.Windows.Forms.Label()
        Me.powerup = New System.Windows.Forms.Label()
        Me.DeviceLabel = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel_no_total = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.AutoSize = True
        Me.Timer1.Interval = 1000
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.ToolStripButton1, Me.Calibration})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Text = "Write"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Text = "Read"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Text = "File Save"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Text = "File Load"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Text = "READ PROCESS"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.Text = "Scan"
        Me.Timerscan.Interval = 5000
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Text = "SYNC DEVICE"
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Name = "Help"
        Me.Help.Text = "Help"
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Close"
        Me.PanelChASensor.Controls.Add(Me.SignalType_A)
        Me.PanelChASensor.Controls.Add(Me.Label13)
        Me.PanelChASensor.Controls.Add(Me.Excitation_A)
        Me.PanelChASensor.Controls.Add(Me.CutHigh_A)
        Me.PanelChASensor.Controls.Add(Me.CutLow_A)
        Me.PanelChASensor.Controls.Add(Me.Label3)
        Me.PanelChASensor.Controls.Add(Me.Label16)
        Me.PanelChASensor.Controls.Add(Me.SampleTime_A)
        Me.PanelChASensor.Controls.Add(Me.KfactorA)
        Me.PanelChASensor.Controls.Add(Me.Use_K_factor_A)
        Me.PanelChASensor.Controls.Add(Me.Low_labelA)
        Me.PanelChASensor.Controls.Add(Me.CheckBoxUserLin_A)
        Me.PanelChASensor.Location = New System.Drawing.Point(6, 6)
        Me.PanelChASensor.Name = "PanelChASensor"
        Me.PanelChASensor.Size = New System.Drawing.Size(352, 191)
        Me.SignalType_A.Location = New System.Drawing.Point(6, 6)
        Me.SignalType_A.Name = "SignalType_A"
        Me.SignalType_A.Items.AddRange(New Object() {"Standard signal"})
        Me.SignalType_A.Size = New System.Drawing.Size(150, 21)
        Me.SignalType_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label13.Location = New System.Drawing.Point(176, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 20)
        Me.Label13.AutoSize = True
        Me.Excitation_A.Location = New System.Drawing.Point(6, 35)
        Me.Excitation_A.Name = "Excitation_A"
        Me.Excitation_A.Items.AddRange(New Object() {"Standard excitation"})
        Me.Excitation_A.Size = New System.Drawing.Size(150, 21)
        Me.Excitation_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabControl1.Controls.Add(Me.Sensors)
        Me.TabControl1.Controls.Add(Me.Rate)
        Me.TabControl1.Controls.Add(Me.Totals)
        Me.TabControl1.Controls.Add(Me.Maths)
        Me.TabControl1.Controls.Add(Me.Relay)
        Me.TabControl1.Controls.Add(Me.AnaOut)
        Me.TabControl1.Controls.Add(Me.History)
        Me.TabControl1.Location = New System.Drawing.Point(6, 58)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(700, 864)
        Me.Sensors.Controls.Add(Me.PanelChASensor)
        Me.Sensors.Controls.Add(Me.PanelChBSensor)
        Me.Sensors.Controls.Add(Me.Panel18)
        Me.Sensors.Name = "Sensors"
        Me.Sensors.Size = New System.Drawing.Size(692, 838)
        Me.Sensors.Text = "Sensors"
        Me.Rate.Controls.Add(Me.PanelRateB)
        Me.Rate.Controls.Add(Me.PanelRateA)
        Me.Rate.Controls.Add(Me.Panel9)
        Me.Rate.Controls.Add(Me.Panel_User_Lin_A)
        Me.Rate.Name = "Rate"
        Me.Rate.Size = New System.Drawing.Size(692, 838)
        Me.Rate.Text = "Rate"
        Me.PanelRateB.Controls.Add(Me.ProcessHigh_B)
        Me.PanelRateB.Controls.Add(Me.ProcessLow_B)
        Me.PanelRateB.Controls.Add(Me.Label_b_2)
        Me.PanelRateB.Controls.Add(Me.Label_b_1)
        Me.PanelRateB.Controls.Add(Me.SignalInHigh_B)
        Me.PanelRateB.Controls.Add(Me.LabelHigh_B)
        Me.PanelRateB.Controls.Add(Me.SignalInLow_B)
        Me.PanelRateB.Controls.Add(Me.Label_LowB)
        Me.PanelRateB.Controls.Add(Me.Label53)
        Me.PanelRateB.Location = New System.Drawing.Point(6, 6)
        Me.PanelRateB.Name = "PanelRateB"
        Me.PanelRateB.Size = New System.Drawing.Size(352, 152)
        Me.ProcessHigh_B.Location = New System.Drawing.Point(6, 6)
        Me.ProcessHigh_B.Name = "ProcessHigh_B"
        Me.ProcessHigh_B.Size = New System.Drawing.Size(120, 20)
        Me.ProcessHigh_B.DecimalPlaces = 3
        Me.ProcessHigh_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessHigh_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProcessLow_B.Location = New System.Drawing.Point(176, 6)
        Me.ProcessLow_B.Name = "ProcessLow_B"
        Me.ProcessLow_B.Size = New System.Drawing.Size(120, 20)
        Me.ProcessLow_B.DecimalPlaces = 3
        Me.ProcessLow_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessLow_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label_b_2.Location = New System.Drawing.Point(6, 34)
        Me.Label_b_2.Name = "Label_b_2"
        Me.Label_b_2.Size = New System.Drawing.Size(160, 20)
        Me.Label_b_2.AutoSize = True
        Me.Label_b_1.Location = New System.Drawing.Point(176, 34)
        Me.Label_b_1.Name = "Label_b_1"
        Me.Label_b_1.Size = New System.Drawing.Size(160, 20)
        Me.Label_b_1.AutoSize = True
        Me.SignalInHigh_B.Location = New System.Drawing.Point(6, 62)
        Me.SignalInHigh_B.Name = "SignalInHigh_B"
        Me.SignalInHigh_B.Size = New System.Drawing.Size(120, 20)
        Me.SignalInHigh_B.DecimalPlaces = 3
        Me.SignalInHigh_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalInHigh_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelHigh_B.Location = New System.Drawing.Point(176, 62)
        Me.LabelHigh_B.Name = "LabelHigh_B"
        Me.LabelHigh_B.Size = New System.Drawing.Size(160, 20)
        Me.LabelHigh_B.Text = "High B"
        Me.LabelHigh_B.AutoSize = True
        Me.SignalInLow_B.Location = New System.Drawing.Point(6, 90)
        Me.SignalInLow_B.Name = "SignalInLow_B"
        Me.SignalInLow_B.Size = New System.Drawing.Size(120, 20)
        Me.SignalInLow_B.DecimalPlaces = 3
        Me.SignalInLow_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalInLow_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label_LowB.Location = New System.Drawing.Point(176, 90)
        Me.Label_LowB.Name = "Label_LowB"
        Me.Label_LowB.Size = New System.Drawing.Size(160, 20)
        Me.Label_LowB.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 118)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(160, 20)
        Me.Label53.AutoSize = True
        Me.Totals.Controls.Add(Me.PanelTotalA)
        Me.Totals.Controls.Add(Me.PanelTotalB)
        Me.Totals.Controls.Add(Me.Panel10)
        Me.Totals.Controls.Add(Me.PanelControl)
        Me.Totals.Controls.Add(Me.Panel_no_total)
        Me.Totals.Name = "Totals"
        Me.Totals.Size = New System.Drawing.Size(692, 838)
        Me.Totals.Text = "Totals"
        Me.Maths.Controls.Add(Me.PanelFunction)
        Me.Maths.Name = "Maths"
        Me.Maths.Size = New System.Drawing.Size(692, 838)
        Me.Maths.Text = "Maths"
        Me.Relay.Controls.Add(Me.PanelPulse)
        Me.Relay.Controls.Add(Me.PanelPulseAction)
        Me.Relay.Controls.Add(Me.PanelTripAction)
        Me.Relay.Controls.Add(Me.Panelbatchcounter)
        Me.Relay.Controls.Add(Me.ResetRelay)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(692, 838)
        Me.Relay.Text = "Relay"
        Me.AnaOut.Controls.Add(Me.Panel7)
        Me.AnaOut.Controls.Add(Me.Panel6)
        Me.AnaOut.Name = "AnaOut"
        Me.AnaOut.Size = New System.Drawing.Size(692, 838)
        Me.AnaOut.Text = "Ana Out"
        Me.PanelPulse.Controls.Add(Me.RelaySetpoint)
        Me.PanelPulse.Controls.Add(Me.Label39)
        Me.PanelPulse.Controls.Add(Me.RelayActions)
        Me.PanelPulse.Controls.Add(Me.Label75)
        Me.PanelPulse.Controls.Add(Me.LabelSetpoint)
        Me.PanelPulse.Controls.Add(Me.LabelRelaySource)
        Me.PanelPulse.Controls.Add(Me.RelaySource)
        Me.PanelPulse.Controls.Add(Me.lblRelayUnits1)
        Me.PanelPulse.Location = New System.Drawing.Point(6, 6)
        Me.PanelPulse.Name = "PanelPulse"
        Me.PanelPulse.Size = New System.Drawing.Size(352, 126)
        Me.RelaySetpoint.Location = New System.Drawing.Point(6, 6)
        Me.RelaySetpoint.Name = "RelaySetpoint"
        Me.RelaySetpoint.Size = New System.Drawing.Size(120, 20)
        Me.RelaySetpoint.DecimalPlaces = 3
        Me.RelaySetpoint.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelaySetpoint.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label39.Location = New System.Drawing.Point(176, 6)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(160, 20)
        Me.Label39.AutoSize = True
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.SignalOutLow)
        Me.Panel7.Controls.Add(Me.BipolarVoltsOut)
        Me.Panel7.Controls.Add(Me.SignalOutHigh)
        Me.Panel7.Controls.Add(Me.VoltsOut)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.mAOut)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(352, 136)
        Me.Label31.Location = New System.Drawing.Point(6, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(160, 20)
        Me.Label31.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(176, 6)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(160, 20)
        Me.Label38.AutoSize = True
        Me.SignalOutLow.Location = New System.Drawing.Point(6, 34)
        Me.SignalOutLow.Name = "SignalOutLow"
        Me.SignalOutLow.Size = New System.Drawing.Size(120, 20)
        Me.SignalOutLow.DecimalPlaces = 3
        Me.SignalOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalOutLow.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.BipolarVoltsOut.Location = New System.Drawing.Point(176, 34)
        Me.BipolarVoltsOut.Name = "BipolarVoltsOut"
        Me.BipolarVoltsOut.Size = New System.Drawing.Size(160, 24)
        Me.BipolarVoltsOut.Text = "Bipolar Volts Out"
        Me.SignalOutHigh.Location = New System.Drawing.Point(6, 66)
        Me.SignalOutHigh.Name = "SignalOutHigh"
        Me.SignalOutHigh.Size = New System.Drawing.Size(120, 20)
        Me.SignalOutHigh.DecimalPlaces = 3
        Me.SignalOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalOutHigh.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.VoltsOut.Location = New System.Drawing.Point(176, 66)
        Me.VoltsOut.Name = "VoltsOut"
        Me.VoltsOut.Size = New System.Drawing.Size(160, 24)
        Me.VoltsOut.Text = "Volts Out"
        Me.Label17.Location = New System.Drawing.Point(6, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 20)
        Me.Label17.AutoSize = True
        Me.mAOut.Location = New System.Drawing.Point(176, 98)
        Me.mAOut.Name = "mAOut"
        Me.mAOut.Size = New System.Drawing.Size(160, 24)
        Me.mAOut.Text = "mA Out"
        Me.Panel6.Controls.Add(Me.OutputSource)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.ProcessOutLow)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.TagNumber)
        Me.Panel6.Controls.Add(Me.lblProcessOutUnits)
        Me.Panel6.Controls.Add(Me.ProcessOutHigh)
        Me.Panel6.Location = New System.Drawing.Point(6, 148)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(352, 153)
        Me.OutputSource.Location = New System.Drawing.Point(6, 6)
        Me.OutputSource.Name = "OutputSource"
        Me.OutputSource.Items.AddRange(New Object() {"Rate(A)", "Total(A)", "Rate(B)", "Total(B)", "Rate Function", "Total function"})
        Me.OutputSource.Size = New System.Drawing.Size(150, 21)
        Me.OutputSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label15.Location = New System.Drawing.Point(176, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 20)
        Me.Label15.AutoSize = True
        Me.ProcessOutLow.Location = New System.Drawing.Point(6, 35)
        Me.ProcessOutLow.Name = "ProcessOutLow"
        Me.ProcessOutLow.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutLow.DecimalPlaces = 3
        Me.ProcessOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutLow.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label5.Location = New System.Drawing.Point(176, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(176, 63)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 20)
        Me.Label41.AutoSize = True
        Me.TagNumber.Location = New System.Drawing.Point(6, 91)
        Me.TagNumber.Name = "TagNumber"
        Me.TagNumber.Size = New System.Drawing.Size(150, 20)
        Me.lblProcessOutUnits.Location = New System.Drawing.Point(176, 91)
        Me.lblProcessOutUnits.Name = "lblProcessOutUnits"
        Me.lblProcessOutUnits.Size = New System.Drawing.Size(160, 20)
        Me.lblProcessOutUnits.Text = "Process Out Units"
        Me.lblProcessOutUnits.AutoSize = True
        Me.ProcessOutHigh.Location = New System.Drawing.Point(6, 119)
        Me.ProcessOutHigh.Name = "ProcessOutHigh"
        Me.ProcessOutHigh.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutHigh.DecimalPlaces = 3
        Me.ProcessOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutHigh.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.PanelChBSensor.Controls.Add(Me.SignalType_B)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbtype)
        Me.PanelChBSensor.Controls.Add(Me.Label54)
        Me.PanelChBSensor.Controls.Add(Me.sampletime_B)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbmode)
        Me.PanelChBSensor.Controls.Add(Me.CutHigh_B)
        Me.PanelChBSensor.Controls.Add(Me.cutlow_B)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbcuthigh)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbcutlow)
        Me.PanelChBSensor.Controls.Add(Me.KfactorB)
        Me.PanelChBSensor.Controls.Add(Me.Low_labelB)
        Me.PanelChBSensor.Location = New System.Drawing.Point(6, 203)
        Me.PanelChBSensor.Name = "PanelChBSensor"
        Me.PanelChBSensor.Size = New System.Drawing.Size(352, 182)
        Me.SignalType_B.Location = New System.Drawing.Point(6, 6)
        Me.SignalType_B.Name = "SignalType_B"
        Me.SignalType_B.Items.AddRange(New Object() {"Standard signal"})
        Me.SignalType_B.Size = New System.Drawing.Size(150, 21)
        Me.SignalType_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblsensorbtype.Location = New System.Drawing.Point(176, 6)
        Me.lblsensorbtype.Name = "lblsensorbtype"
        Me.lblsensorbtype.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbtype.Text = "sensorbtype"
        Me.lblsensorbtype.AutoSize = True
        Me.PanelRateA.Controls.Add(Me.ProcessHigh_A)
        Me.PanelRateA.Controls.Add(Me.ProcessLow_A)
        Me.PanelRateA.Controls.Add(Me.Label_A_2)
        Me.PanelRateA.Controls.Add(Me.Label_A_1)
        Me.PanelRateA.Controls.Add(Me.SignalInHigh_A)
        Me.PanelRateA.Controls.Add(Me.LabelHigh_A)
        Me.PanelRateA.Controls.Add(Me.SignalInLow_A)
        Me.PanelRateA.Controls.Add(Me.Label_lowA)
        Me.PanelRateA.Controls.Add(Me.Label27)
        Me.PanelRateA.Location = New System.Drawing.Point(6, 164)
        Me.PanelRateA.Name = "PanelRateA"
        Me.PanelRateA.Size = New System.Drawing.Size(352, 152)
        Me.ProcessHigh_A.Location = New System.Drawing.Point(6, 6)
        Me.ProcessHigh_A.Name = "ProcessHigh_A"
        Me.ProcessHigh_A.Size = New System.Drawing.Size(120, 20)
        Me.ProcessHigh_A.DecimalPlaces = 3
        Me.ProcessHigh_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessHigh_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProcessLow_A.Location = New System.Drawing.Point(176, 6)
        Me.ProcessLow_A.Name = "ProcessLow_A"
        Me.ProcessLow_A.Size = New System.Drawing.Size(120, 20)
        Me.ProcessLow_A.DecimalPlaces = 3
        Me.ProcessLow_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessLow_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label_A_2.Location = New System.Drawing.Point(6, 34)
        Me.Label_A_2.Name = "Label_A_2"
        Me.Label_A_2.Size = New System.Drawing.Size(160, 20)
        Me.Label_A_2.AutoSize = True
        Me.Label_A_1.Location = New System.Drawing.Point(176, 34)
        Me.Label_A_1.Name = "Label_A_1"
        Me.Label_A_1.Size = New System.Drawing.Size(160, 20)
        Me.Label_A_1.AutoSize = True
        Me.SignalInHigh_A.Location = New System.Drawing.Point(6, 62)
        Me.SignalInHigh_A.Name = "SignalInHigh_A"
        Me.SignalInHigh_A.Size = New System.Drawing.Size(120, 20)
        Me.SignalInHigh_A.DecimalPlaces = 3
        Me.SignalInHigh_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalInHigh_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelHigh_A.Location = New System.Drawing.Point(176, 62)
        Me.LabelHigh_A.Name = "LabelHigh_A"
        Me.LabelHigh_A.Size = New System.Drawing.Size(160, 20)
        Me.LabelHigh_A.Text = "High A"
        Me.LabelHigh_A.AutoSize = True
        Me.SignalInLow_A.Location = New System.Drawing.Point(6, 90)
        Me.SignalInLow_A.Name = "SignalInLow_A"
        Me.SignalInLow_A.Size = New System.Drawing.Size(120, 20)
        Me.SignalInLow_A.DecimalPlaces = 3
        Me.SignalInLow_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalInLow_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label_lowA.Location = New System.Drawing.Point(176, 90)
        Me.Label_lowA.Name = "Label_lowA"
        Me.Label_lowA.Size = New System.Drawing.Size(160, 20)
        Me.Label_lowA.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 118)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(160, 20)
        Me.Label27.AutoSize = True
        Me.PanelTotalA.Controls.Add(Me.Label56)
        Me.PanelTotalA.Controls.Add(Me.Label49)
        Me.PanelTotalA.Controls.Add(Me.TotalReset_A)
        Me.PanelTotalA.Controls.Add(Me.totalUnits)
        Me.PanelTotalA.Controls.Add(Me.Label40)
        Me.PanelTotalA.Controls.Add(Me.totalstart_A)
        Me.PanelTotalA.Controls.Add(Me.CountDown_A)
        Me.PanelTotalA.Controls.Add(Me.CountUp_A)
        Me.PanelTotalA.Controls.Add(Me.Label36)
        Me.PanelTotalA.Controls.Add(Me.TimeBase_A)
        Me.PanelTotalA.Controls.Add(Me.Divisor_A)
        Me.PanelTotalA.Controls.Add(Me.Factor_A)
        Me.PanelTotalA.Controls.Add(Me.Label9)
        Me.PanelTotalA.Controls.Add(Me.Label10)
        Me.PanelTotalA.Controls.Add(Me.Label11)
        Me.PanelTotalA.Controls.Add(Me.Label30)
        Me.PanelTotalA.Controls.Add(Me.TotalReset_A_count_down)
        Me.PanelTotalA.Controls.Add(Me.CountHalted_A)
        Me.PanelTotalA.Controls.Add(Me.SetPresetA)
        Me.PanelTotalA.Controls.Add(Me.PresetA)
        Me.PanelTotalA.Location = New System.Drawing.Point(6, 6)
        Me.PanelTotalA.Name = "PanelTotalA"
        Me.PanelTotalA.Size = New System.Drawing.Size(352, 305)
        Me.Label56.Location = New System.Drawing.Point(6, 6)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(160, 20)
        Me.Label56.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(176, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(160, 20)
        Me.Label49.AutoSize = True
        Me.TotalReset_A.Location = New System.Drawing.Point(6, 34)
        Me.TotalReset_A.Name = "TotalReset_A"
        Me.TotalReset_A.Size = New System.Drawing.Size(120, 20)
        Me.TotalReset_A.DecimalPlaces = 3
        Me.TotalReset_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalReset_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.totalUnits.Location = New System.Drawing.Point(176, 34)
        Me.totalUnits.Name = "totalUnits"
        Me.totalUnits.Size = New System.Drawing.Size(150, 20)
        Me.Label40.Location = New System.Drawing.Point(6, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 20)
        Me.Label40.AutoSize = True
        Me.totalstart_A.Location = New System.Drawing.Point(176, 62)
        Me.totalstart_A.Name = "totalstart_A"
        Me.totalstart_A.Size = New System.Drawing.Size(120, 20)
        Me.totalstart_A.DecimalPlaces = 3
        Me.totalstart_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalstart_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CountDown_A.Location = New System.Drawing.Point(6, 90)
        Me.CountDown_A.Name = "CountDown_A"
        Me.CountDown_A.Size = New System.Drawing.Size(160, 24)
        Me.CountDown_A.Text = "Count Down A"
        Me.CountUp_A.Location = New System.Drawing.Point(176, 90)
        Me.CountUp_A.Name = "CountUp_A"
        Me.CountUp_A.Size = New System.Drawing.Size(160, 24)
        Me.CountUp_A.Text = "Count Up A"
        Me.Label36.Location = New System.Drawing.Point(6, 122)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(160, 20)
        Me.Label36.AutoSize = True
        Me.TimeBase_A.Location = New System.Drawing.Point(176, 122)
        Me.TimeBase_A.Name = "TimeBase_A"
        Me.TimeBase_A.Size = New System.Drawing.Size(150, 21)
        Me.TimeBase_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeBase_A.Items.AddRange(New Object() {"Second", "Minute", "Hour"})
        Me.Divisor_A.Location = New System.Drawing.Point(6, 151)
        Me.Divisor_A.Name = "Divisor_A"
        Me.Divisor_A.Size = New System.Drawing.Size(120, 20)
        Me.Divisor_A.DecimalPlaces = 3
        Me.Divisor_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Divisor_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Factor_A.Location = New System.Drawing.Point(176, 151)
        Me.Factor_A.Name = "Factor_A"
        Me.Factor_A.Size = New System.Drawing.Size(120, 20)
        Me.Factor_A.DecimalPlaces = 3
        Me.Factor_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Factor_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label9.Location = New System.Drawing.Point(6, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 20)
        Me.Label9.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(176, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 20)
        Me.Label10.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 20)
        Me.Label11.AutoSize = True
        Me.PanelTotalB.Controls.Add(Me.Label34)
        Me.PanelTotalB.Controls.Add(Me.Label19)
        Me.PanelTotalB.Controls.Add(Me.totalreset_B)
        Me.PanelTotalB.Controls.Add(Me.TotalStart_B)
        Me.PanelTotalB.Controls.Add(Me.CountDown_B)
        Me.PanelTotalB.Controls.Add(Me.CountUp_B)
        Me.PanelTotalB.Controls.Add(Me.Label59)
        Me.PanelTotalB.Controls.Add(Me.TimeBase_B)
        Me.PanelTotalB.Controls.Add(Me.Divisor_B)
        Me.PanelTotalB.Controls.Add(Me.Factor_B)
        Me.PanelTotalB.Controls.Add(Me.Label61)
        Me.PanelTotalB.Controls.Add(Me.Label62)
        Me.PanelTotalB.Controls.Add(Me.Label42)
        Me.PanelTotalB.Controls.Add(Me.totalreset_B_count_down)
        Me.PanelTotalB.Controls.Add(Me.CountHalted_B)
        Me.PanelTotalB.Controls.Add(Me.PresetB)
        Me.PanelTotalB.Controls.Add(Me.SetPresetB)
        Me.PanelTotalB.Location = New System.Drawing.Point(6, 317)
        Me.PanelTotalB.Name = "PanelTotalB"
        Me.PanelTotalB.Size = New System.Drawing.Size(352, 277)
        Me.Label34.Location = New System.Drawing.Point(6, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(160, 20)
        Me.Label34.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(176, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 20)
        Me.Label19.AutoSize = True
        Me.totalreset_B.Location = New System.Drawing.Point(6, 34)
        Me.totalreset_B.Name = "totalreset_B"
        Me.totalreset_B.Size = New System.Drawing.Size(120, 20)
        Me.totalreset_B.DecimalPlaces = 3
        Me.totalreset_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalreset_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.TotalStart_B.Location = New System.Drawing.Point(176, 34)
        Me.TotalStart_B.Name = "TotalStart_B"
        Me.TotalStart_B.Size = New System.Drawing.Size(120, 20)
        Me.TotalStart_B.DecimalPlaces = 3
        Me.TotalStart_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalStart_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CountDown_B.Location = New System.Drawing.Point(6, 62)
        Me.CountDown_B.Name = "CountDown_B"
        Me.CountDown_B.Size = New System.Drawing.Size(160, 24)
        Me.CountDown_B.Text = "Count Down B"
        Me.CountUp_B.Location = New System.Drawing.Point(176, 62)
        Me.CountUp_B.Name = "CountUp_B"
        Me.CountUp_B.Size = New System.Drawing.Size(160, 24)
        Me.CountUp_B.Text = "Count Up B"
        Me.Label59.Location = New System.Drawing.Point(6, 94)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(160, 20)
        Me.Label59.AutoSize = True
        Me.TimeBase_B.Location = New System.Drawing.Point(176, 94)
        Me.TimeBase_B.Name = "TimeBase_B"
        Me.TimeBase_B.Size = New System.Drawing.Size(150, 21)
        Me.TimeBase_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeBase_B.Items.AddRange(New Object() {"Second", "Minute", "Hour"})
        Me.Divisor_B.Location = New System.Drawing.Point(6, 123)
        Me.Divisor_B.Name = "Divisor_B"
        Me.Divisor_B.Size = New System.Drawing.Size(120, 20)
        Me.Divisor_B.DecimalPlaces = 3
        Me.Divisor_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Divisor_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Factor_B.Location = New System.Drawing.Point(176, 123)
        Me.Factor_B.Name = "Factor_B"
        Me.Factor_B.Size = New System.Drawing.Size(120, 20)
        Me.Factor_B.DecimalPlaces = 3
        Me.Factor_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Factor_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label61.Location = New System.Drawing.Point(6, 151)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(160, 20)
        Me.Label61.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(176, 151)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(160, 20)
        Me.Label62.AutoSize = True
        Me.CutHigh_A.Location = New System.Drawing.Point(176, 35)
        Me.CutHigh_A.Name = "CutHigh_A"
        Me.CutHigh_A.Size = New System.Drawing.Size(120, 20)
        Me.CutHigh_A.DecimalPlaces = 3
        Me.CutHigh_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CutHigh_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CutLow_A.Location = New System.Drawing.Point(6, 64)
        Me.CutLow_A.Name = "CutLow_A"
        Me.CutLow_A.Size = New System.Drawing.Size(120, 20)
        Me.CutLow_A.DecimalPlaces = 3
        Me.CutLow_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CutLow_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label3.Location = New System.Drawing.Point(176, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 20)
        Me.Label16.AutoSize = True
        Me.SampleTime_A.Location = New System.Drawing.Point(176, 92)
        Me.SampleTime_A.Name = "SampleTime_A"
        Me.SampleTime_A.Size = New System.Drawing.Size(150, 21)
        Me.SampleTime_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SampleTime_A.Items.AddRange(New Object() {"Slow", "Fast"})
        Me.Label54.Location = New System.Drawing.Point(6, 35)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(160, 20)
        Me.Label54.AutoSize = True
        Me.sampletime_B.Location = New System.Drawing.Point(176, 35)
        Me.sampletime_B.Name = "sampletime_B"
        Me.sampletime_B.Size = New System.Drawing.Size(150, 21)
        Me.sampletime_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sampletime_B.Items.AddRange(New Object() {"Slow", "Fast"})
        Me.lblsensorbmode.Location = New System.Drawing.Point(6, 64)
        Me.lblsensorbmode.Name = "lblsensorbmode"
        Me.lblsensorbmode.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbmode.Text = "sensorbmode"
        Me.lblsensorbmode.AutoSize = True
        Me.CutHigh_B.Location = New System.Drawing.Point(176, 64)
        Me.CutHigh_B.Name = "CutHigh_B"
        Me.CutHigh_B.Size = New System.Drawing.Size(120, 20)
        Me.CutHigh_B.DecimalPlaces = 3
        Me.CutHigh_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CutHigh_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.cutlow_B.Location = New System.Drawing.Point(6, 92)
        Me.cutlow_B.Name = "cutlow_B"
        Me.cutlow_B.Size = New System.Drawing.Size(120, 20)
        Me.cutlow_B.DecimalPlaces = 3
        Me.cutlow_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.cutlow_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.lblsensorbcuthigh.Location = New System.Drawing.Point(176, 92)
        Me.lblsensorbcuthigh.Name = "lblsensorbcuthigh"
        Me.lblsensorbcuthigh.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbcuthigh.Text = "sensorbcuthigh"
        Me.lblsensorbcuthigh.AutoSize = True
        Me.lblsensorbcutlow.Location = New System.Drawing.Point(6, 120)
        Me.lblsensorbcutlow.Name = "lblsensorbcutlow"
        Me.lblsensorbcutlow.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbcutlow.Text = "sensorbcutlow"
        Me.lblsensorbcutlow.AutoSize = True
        Me.Panel9.Controls.Add(Me.RateUnits_A)
        Me.Panel9.Controls.Add(Me.Label26)
        Me.Panel9.Location = New System.Drawing.Point(6, 322)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(352, 40)
        Me.RateUnits_A.Location = New System.Drawing.Point(6, 6)
        Me.RateUnits_A.Name = "RateUnits_A"
        Me.RateUnits_A.Size = New System.Drawing.Size(150, 20)
        Me.Label26.Location = New System.Drawing.Point(176, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(160, 20)
        Me.Label26.AutoSize = True
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Controls.Add(Me.Label60)
        Me.Panel10.Location = New System.Drawing.Point(6, 600)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(352, 40)
        Me.Label57.Location = New System.Drawing.Point(6, 6)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 20)
        Me.Label57.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(176, 6)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(160, 20)
        Me.Label60.AutoSize = True
        Me.PanelFunction.Controls.Add(Me.Label58)
        Me.PanelFunction.Controls.Add(Me.RateFunction)
        Me.PanelFunction.Controls.Add(Me.Label66)
        Me.PanelFunction.Controls.Add(Me.Label44)
        Me.PanelFunction.Controls.Add(Me.Label43)
        Me.PanelFunction.Controls.Add(Me.Label69)
        Me.PanelFunction.Controls.Add(Me.TotalFunction)
        Me.PanelFunction.Controls.Add(Me.Label68)
        Me.PanelFunction.Location = New System.Drawing.Point(6, 6)
        Me.PanelFunction.Name = "PanelFunction"
        Me.PanelFunction.Size = New System.Drawing.Size(352, 126)
        Me.Label58.Location = New System.Drawing.Point(6, 6)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(160, 20)
        Me.Label58.AutoSize = True
        Me.RateFunction.Location = New System.Drawing.Point(176, 6)
        Me.RateFunction.Name = "RateFunction"
        Me.RateFunction.Items.AddRange(New Object() {"Rate A + Rate B", "Rate A - Rate B"})
        Me.RateFunction.Size = New System.Drawing.Size(150, 21)
        Me.RateFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label66.Location = New System.Drawing.Point(6, 35)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(160, 20)
        Me.Label66.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(176, 35)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(160, 20)
        Me.Label44.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 63)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(160, 20)
        Me.Label43.AutoSize = True
        Me.RelayActions.Location = New System.Drawing.Point(6, 34)
        Me.RelayActions.Name = "RelayActions"
        Me.RelayActions.Items.AddRange(New Object() {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)", "Pulse (Total B signal)"})
        Me.RelayActions.Size = New System.Drawing.Size(150, 21)
        Me.RelayActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label75.Location = New System.Drawing.Point(176, 34)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(160, 20)
        Me.Label75.AutoSize = True
        Me.LabelSetpoint.Location = New System.Drawing.Point(6, 63)
        Me.LabelSetpoint.Name = "LabelSetpoint"
        Me.LabelSetpoint.Size = New System.Drawing.Size(160, 20)
        Me.LabelSetpoint.Text = "Setpoint"
        Me.LabelSetpoint.AutoSize = True
        Me.LabelRelaySource.Location = New System.Drawing.Point(176, 63)
        Me.LabelRelaySource.Name = "LabelRelaySource"
        Me.LabelRelaySource.Size = New System.Drawing.Size(160, 20)
        Me.LabelRelaySource.Text = "Relay Source"
        Me.LabelRelaySource.AutoSize = True
        Me.RelaySource.Location = New System.Drawing.Point(6, 91)
        Me.RelaySource.Name = "RelaySource"
        Me.RelaySource.Items.AddRange(New Object() {"Rate(A)", "Total(A)", "Rate(B)", "Total(B)", "Rate Function", "Total function"})
        Me.RelaySource.Size = New System.Drawing.Size(150, 21)
        Me.RelaySource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PanelData.Controls.Add(Me.ranelReset)
        Me.PanelData.Controls.Add(Me.Panel16)
        Me.PanelData.Controls.Add(Me.PanelFunctions)
        Me.PanelData.Controls.Add(Me.PanelChBLiveData)
        Me.PanelData.Controls.Add(Me.PanelChALiveData)
        Me.PanelData.Controls.Add(Me.PanelMonitor)
        Me.PanelData.Controls.Add(Me.Panel17)
        Me.PanelData.Location = New System.Drawing.Point(712, 58)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(370, 570)
        Me.ranelReset.Controls.Add(Me.ResetAllTotals)
        Me.ranelReset.Controls.Add(Me.ResetTotalB)
        Me.ranelReset.Controls.Add(Me.ResetTotalA)
        Me.ranelReset.Location = New System.Drawing.Point(6, 6)
        Me.ranelReset.Name = "ranelReset"
        Me.ranelReset.Size = New System.Drawing.Size(352, 74)
        Me.ResetAllTotals.Location = New System.Drawing.Point(6, 6)
        Me.ResetAllTotals.Name = "ResetAllTotals"
        Me.ResetAllTotals.Size = New System.Drawing.Size(150, 23)
        Me.ResetAllTotals.Text = "Reset All Totals"
        Me.ResetTotalB.Location = New System.Drawing.Point(176, 6)
        Me.ResetTotalB.Name = "ResetTotalB"
        Me.ResetTotalB.Size = New System.Drawing.Size(150, 23)
        Me.ResetTotalB.Text = "Reset Total B"
        Me.ResetTotalA.Location = New System.Drawing.Point(6, 37)
        Me.ResetTotalA.Name = "ResetTotalA"
        Me.ResetTotalA.Size = New System.Drawing.Size(150, 23)
        Me.ResetTotalA.Text = "Reset Total A"
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.OutSignal)
        Me.Panel16.Location = New System.Drawing.Point(6, 86)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(352, 40)
        Me.Label21.Location = New System.Drawing.Point(6, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 20)
        Me.Label21.AutoSize = True
        Me.OutSignal.Location = New System.Drawing.Point(176, 6)
        Me.OutSignal.Name = "OutSignal"
        Me.OutSignal.Size = New System.Drawing.Size(160, 20)
        Me.OutSignal.Text = "Out Signal"
        Me.OutSignal.AutoSize = True
        Me.PanelFunctions.Controls.Add(Me.RateFunction_Data)
        Me.PanelFunctions.Controls.Add(Me.Label76)
        Me.PanelFunctions.Controls.Add(Me.TotalFunction_Data)
        Me.PanelFunctions.Controls.Add(Me.Label77)
        Me.PanelFunctions.Location = New System.Drawing.Point(6, 132)
        Me.PanelFunctions.Name = "PanelFunctions"
        Me.PanelFunctions.Size = New System.Drawing.Size(352, 68)
        Me.RateFunction_Data.Location = New System.Drawing.Point(6, 6)
        Me.RateFunction_Data.Name = "RateFunction_Data"
        Me.RateFunction_Data.Size = New System.Drawing.Size(160, 20)
        Me.RateFunction_Data.Text = "Rate Function Data"
        Me.RateFunction_Data.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(176, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(160, 20)
        Me.Label76.AutoSize = True
        Me.PanelChBLiveData.Controls.Add(Me.Frequency_B)
        Me.PanelChBLiveData.Controls.Add(Me.Label37)
        Me.PanelChBLiveData.Controls.Add(Me.total_B)
        Me.PanelChBLiveData.Controls.Add(Me.Label25)
        Me.PanelChBLiveData.Controls.Add(Me.rate_B)
        Me.PanelChBLiveData.Controls.Add(Me.Label32)
        Me.PanelChBLiveData.Location = New System.Drawing.Point(6, 206)
        Me.PanelChBLiveData.Name = "PanelChBLiveData"
        Me.PanelChBLiveData.Size = New System.Drawing.Size(352, 96)
        Me.Frequency_B.Location = New System.Drawing.Point(6, 6)
        Me.Frequency_B.Name = "Frequency_B"
        Me.Frequency_B.Size = New System.Drawing.Size(160, 20)
        Me.Frequency_B.Text = "Frequency B"
        Me.Frequency_B.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(176, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(160, 20)
        Me.Label37.AutoSize = True
        Me.total_B.Location = New System.Drawing.Point(6, 34)
        Me.total_B.Name = "total_B"
        Me.total_B.Size = New System.Drawing.Size(160, 20)
        Me.total_B.Text = "total B"
        Me.total_B.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(176, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(160, 20)
        Me.Label25.AutoSize = True
        Me.rate_B.Location = New System.Drawing.Point(6, 62)
        Me.rate_B.Name = "rate_B"
        Me.rate_B.Size = New System.Drawing.Size(160, 20)
        Me.rate_B.Text = "rate B"
        Me.rate_B.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(176, 62)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(160, 20)
        Me.Label32.AutoSize = True
        Me.PanelChALiveData.Controls.Add(Me.Frequency_A)
        Me.PanelChALiveData.Controls.Add(Me.Label22)
        Me.PanelChALiveData.Controls.Add(Me.rate_A)
        Me.PanelChALiveData.Controls.Add(Me.total_A)
        Me.PanelChALiveData.Controls.Add(Me.Label12)
        Me.PanelChALiveData.Controls.Add(Me.Label24)
        Me.PanelChALiveData.Location = New System.Drawing.Point(6, 308)
        Me.PanelChALiveData.Name = "PanelChALiveData"
        Me.PanelChALiveData.Size = New System.Drawing.Size(352, 96)
        Me.Frequency_A.Location = New System.Drawing.Point(6, 6)
        Me.Frequency_A.Name = "Frequency_A"
        Me.Frequency_A.Size = New System.Drawing.Size(160, 20)
        Me.Frequency_A.Text = "Frequency A"
        Me.Frequency_A.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(176, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 20)
        Me.Label22.AutoSize = True
        Me.rate_A.Location = New System.Drawing.Point(6, 34)
        Me.rate_A.Name = "rate_A"
        Me.rate_A.Size = New System.Drawing.Size(160, 20)
        Me.rate_A.Text = "rate A"
        Me.rate_A.AutoSize = True
        Me.total_A.Location = New System.Drawing.Point(176, 34)
        Me.total_A.Name = "total_A"
        Me.total_A.Size = New System.Drawing.Size(160, 20)
        Me.total_A.Text = "total A"
        Me.total_A.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 20)
        Me.Label12.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(176, 62)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(160, 20)
        Me.Label24.AutoSize = True
        Me.PanelMonitor.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 410)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(352, 102)
        Me.Label4.Location = New System.Drawing.Point(6, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.AutoSize = True
        Me.ScanRate.Location = New System.Drawing.Point(176, 6)
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(120, 20)
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.ButtonScreen.Location = New System.Drawing.Point(6, 34)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(150, 23)
        Me.ButtonScreen.Text = "Screen"
        Me.lblMonitor.Location = New System.Drawing.Point(176, 34)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(160, 20)
        Me.lblMonitor.Text = "Monitor"
        Me.lblMonitor.AutoSize = True
        Me.ButtonHalt.Location = New System.Drawing.Point(6, 65)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(150, 23)
        Me.ButtonHalt.Text = "Halt"
        Me.TotalFunction_Data.Location = New System.Drawing.Point(6, 34)
        Me.TotalFunction_Data.Name = "TotalFunction_Data"
        Me.TotalFunction_Data.Size = New System.Drawing.Size(160, 20)
        Me.TotalFunction_Data.Text = "Total Function Data"
        Me.TotalFunction_Data.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(176, 34)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(160, 20)
        Me.Label77.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(176, 63)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(160, 20)
        Me.Label69.AutoSize = True
        Me.TotalFunction.Location = New System.Drawing.Point(6, 91)
        Me.TotalFunction.Name = "TotalFunction"
        Me.TotalFunction.Items.AddRange(New Object() {"Total A + Total B"})
        Me.TotalFunction.Size = New System.Drawing.Size(150, 21)
        Me.TotalFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label68.Location = New System.Drawing.Point(176, 91)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(160, 20)
        Me.Label68.AutoSize = True
        Me.Panel17.Controls.Add(Me.TotalFunctionData)
        Me.Panel17.Controls.Add(Me.Label78)
        Me.Panel17.Location = New System.Drawing.Point(6, 518)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(352, 40)
        Me.TotalFunctionData.Location = New System.Drawing.Point(6, 6)
        Me.TotalFunctionData.Name = "TotalFunctionData"
        Me.TotalFunctionData.Size = New System.Drawing.Size(160, 20)
        Me.TotalFunctionData.Text = "Total Function Data"
        Me.TotalFunctionData.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(176, 6)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(160, 20)
        Me.Label78.AutoSize = True
        Me.lblRelayUnits1.Location = New System.Drawing.Point(176, 91)
        Me.lblRelayUnits1.Name = "lblRelayUnits1"
        Me.lblRelayUnits1.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits1.Text = "Relay Units1"
        Me.lblRelayUnits1.AutoSize = True
        Me.PanelPulseAction.Location = New System.Drawing.Point(364, 6)
        Me.PanelPulseAction.Name = "PanelPulseAction"
        Me.PanelPulseAction.Size = New System.Drawing.Size(182, 12)
        Me.PanelTripAction.Controls.Add(Me.Label71)
        Me.PanelTripAction.Controls.Add(Me.PulseDuration)
        Me.PanelTripAction.Controls.Add(Me.LabelPulse)
        Me.PanelTripAction.Controls.Add(Me.RelayHyst)
        Me.PanelTripAction.Controls.Add(Me.LabelHyst)
        Me.PanelTripAction.Controls.Add(Me.BatchReset)
        Me.PanelTripAction.Controls.Add(Me.lblRelayUnits2)
        Me.PanelTripAction.Controls.Add(Me.Label63)
        Me.PanelTripAction.Controls.Add(Me.lblchbunits1)
        Me.PanelTripAction.Controls.Add(Me.Label1)
        Me.PanelTripAction.Location = New System.Drawing.Point(6, 138)
        Me.PanelTripAction.Name = "PanelTripAction"
        Me.PanelTripAction.Size = New System.Drawing.Size(352, 152)
        Me.Label71.Location = New System.Drawing.Point(6, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(160, 20)
        Me.Label71.AutoSize = True
        Me.PulseDuration.Location = New System.Drawing.Point(176, 6)
        Me.PulseDuration.Name = "PulseDuration"
        Me.PulseDuration.Size = New System.Drawing.Size(120, 20)
        Me.PulseDuration.DecimalPlaces = 3
        Me.PulseDuration.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PulseDuration.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelPulse.Location = New System.Drawing.Point(6, 34)
        Me.LabelPulse.Name = "LabelPulse"
        Me.LabelPulse.Size = New System.Drawing.Size(160, 20)
        Me.LabelPulse.Text = "Pulse"
        Me.LabelPulse.AutoSize = True
        Me.RelayHyst.Location = New System.Drawing.Point(176, 34)
        Me.RelayHyst.Name = "RelayHyst"
        Me.RelayHyst.Size = New System.Drawing.Size(120, 20)
        Me.RelayHyst.DecimalPlaces = 3
        Me.RelayHyst.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelayHyst.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelHyst.Location = New System.Drawing.Point(6, 62)
        Me.LabelHyst.Name = "LabelHyst"
        Me.LabelHyst.Size = New System.Drawing.Size(160, 20)
        Me.LabelHyst.Text = "Hyst"
        Me.LabelHyst.AutoSize = True
        Me.BatchReset.Location = New System.Drawing.Point(176, 62)
        Me.BatchReset.Name = "BatchReset"
        Me.BatchReset.Size = New System.Drawing.Size(120, 20)
        Me.BatchReset.DecimalPlaces = 3
        Me.BatchReset.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BatchReset.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.lblRelayUnits2.Location = New System.Drawing.Point(6, 90)
        Me.lblRelayUnits2.Name = "lblRelayUnits2"
        Me.lblRelayUnits2.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits2.Text = "Relay Units2"
        Me.lblRelayUnits2.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(176, 90)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(160, 20)
        Me.Label63.AutoSize = True
        Me.lblchbunits1.Location = New System.Drawing.Point(6, 118)
        Me.lblchbunits1.Name = "lblchbunits1"
        Me.lblchbunits1.Size = New System.Drawing.Size(160, 20)
        Me.lblchbunits1.Text = "chbunits1"
        Me.lblchbunits1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(176, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.AutoSize = True
        Me.Panelbatchcounter.Controls.Add(Me.Button1)
        Me.Panelbatchcounter.Location = New System.Drawing.Point(6, 296)
        Me.Panelbatchcounter.Name = "Panelbatchcounter"
        Me.Panelbatchcounter.Size = New System.Drawing.Size(352, 43)
        Me.ResetRelay.Location = New System.Drawing.Point(6, 345)
        Me.ResetRelay.Name = "ResetRelay"
        Me.ResetRelay.Size = New System.Drawing.Size(150, 23)
        Me.ResetRelay.Text = "Reset Relay"
        Me.Button1.Location = New System.Drawing.Point(176, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 23)
        Me.Button1.Text = "Button1"
        Me.Panel18.Controls.Add(Me.cboSelectInputType)
        Me.Panel18.Controls.Add(Me.Label23)
        Me.Panel18.Location = New System.Drawing.Point(6, 391)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(352, 41)
        Me.cboSelectInputType.Location = New System.Drawing.Point(6, 6)
        Me.cboSelectInputType.Name = "cboSelectInputType"
        Me.cboSelectInputType.Size = New System.Drawing.Size(150, 21)
        Me.cboSelectInputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectInputType.Items.AddRange(New Object() {"Dual", "Single"})
        Me.Label23.Location = New System.Drawing.Point(176, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 20)
        Me.Label23.AutoSize = True
        Me.PanelControl.Controls.Add(Me.rstRelay)
        Me.PanelControl.Controls.Add(Me.rstBatch)
        Me.PanelControl.Controls.Add(Me.RstTotalA)
        Me.PanelControl.Controls.Add(Me.Label28)
        Me.PanelControl.Controls.Add(Me.Label7)
        Me.PanelControl.Controls.Add(Me.ControlActiveAction)
        Me.PanelControl.Controls.Add(Me.Label50)
        Me.PanelControl.Controls.Add(Me.CountActions)
        Me.PanelControl.Location = New System.Drawing.Point(6, 646)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(352, 134)
        Me.rstRelay.Location = New System.Drawing.Point(6, 6)
        Me.rstRelay.Name = "rstRelay"
        Me.rstRelay.Size = New System.Drawing.Size(160, 24)
        Me.rstRelay.Text = "rst Relay"
        Me.rstBatch.Location = New System.Drawing.Point(176, 6)
        Me.rstBatch.Name = "rstBatch"
        Me.rstBatch.Size = New System.Drawing.Size(160, 24)
        Me.rstBatch.Text = "rst Batch"
        Me.RstTotalA.Location = New System.Drawing.Point(6, 38)
        Me.RstTotalA.Name = "RstTotalA"
        Me.RstTotalA.Size = New System.Drawing.Size(160, 24)
        Me.RstTotalA.Text = "Rst Total A"
        Me.Label28.Location = New System.Drawing.Point(176, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 20)
        Me.Label28.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.AutoSize = True
        Me.ControlActiveAction.Location = New System.Drawing.Point(176, 70)
        Me.ControlActiveAction.Name = "ControlActiveAction"
        Me.ControlActiveAction.Items.AddRange(New Object() {"No action"})
        Me.ControlActiveAction.Size = New System.Drawing.Size(150, 21)
        Me.ControlActiveAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label30.Location = New System.Drawing.Point(176, 207)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(160, 20)
        Me.Label30.AutoSize = True
        Me.TotalReset_A_count_down.Location = New System.Drawing.Point(6, 235)
        Me.TotalReset_A_count_down.Name = "TotalReset_A_count_down"
        Me.TotalReset_A_count_down.Size = New System.Drawing.Size(120, 20)
        Me.TotalReset_A_count_down.DecimalPlaces = 3
        Me.TotalReset_A_count_down.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalReset_A_count_down.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label42.Location = New System.Drawing.Point(6, 179)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(160, 20)
        Me.Label42.AutoSize = True
        Me.totalreset_B_count_down.Location = New System.Drawing.Point(176, 179)
        Me.totalreset_B_count_down.Name = "totalreset_B_count_down"
        Me.totalreset_B_count_down.Size = New System.Drawing.Size(120, 20)
        Me.totalreset_B_count_down.DecimalPlaces = 3
        Me.totalreset_B_count_down.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalreset_B_count_down.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label50.Location = New System.Drawing.Point(6, 99)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(160, 20)
        Me.Label50.AutoSize = True
        Me.CountActions.Location = New System.Drawing.Point(176, 99)
        Me.CountActions.Name = "CountActions"
        Me.CountActions.Items.AddRange(New Object() {"No count action"})
        Me.CountActions.Size = New System.Drawing.Size(150, 21)
        Me.CountActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CountHalted_A.Location = New System.Drawing.Point(176, 235)
        Me.CountHalted_A.Name = "CountHalted_A"
        Me.CountHalted_A.Size = New System.Drawing.Size(160, 24)
        Me.CountHalted_A.Text = "Count Halted A"
        Me.CountHalted_B.Location = New System.Drawing.Point(6, 207)
        Me.CountHalted_B.Name = "CountHalted_B"
        Me.CountHalted_B.Size = New System.Drawing.Size(160, 24)
        Me.CountHalted_B.Text = "Count Halted B"
        Me.SetPresetA.Location = New System.Drawing.Point(6, 267)
        Me.SetPresetA.Name = "SetPresetA"
        Me.SetPresetA.Size = New System.Drawing.Size(160, 24)
        Me.SetPresetA.Text = "Set Preset A"
        Me.PresetA.Location = New System.Drawing.Point(176, 267)
        Me.PresetA.Name = "PresetA"
        Me.PresetA.Size = New System.Drawing.Size(120, 20)
        Me.PresetA.DecimalPlaces = 3
        Me.PresetA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PresetA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.PresetB.Location = New System.Drawing.Point(176, 207)
        Me.PresetB.Name = "PresetB"
        Me.PresetB.Size = New System.Drawing.Size(120, 20)
        Me.PresetB.DecimalPlaces = 3
        Me.PresetB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PresetB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.SetPresetB.Location = New System.Drawing.Point(6, 239)
        Me.SetPresetB.Name = "SetPresetB"
        Me.SetPresetB.Size = New System.Drawing.Size(160, 24)
        Me.SetPresetB.Text = "Set Preset B"
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Text = "CAL"
        Me.KfactorA.Location = New System.Drawing.Point(6, 121)
        Me.KfactorA.Name = "KfactorA"
        Me.KfactorA.Size = New System.Drawing.Size(120, 20)
        Me.KfactorA.DecimalPlaces = 3
        Me.KfactorA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KfactorA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.KfactorB.Location = New System.Drawing.Point(176, 120)
        Me.KfactorB.Name = "KfactorB"
        Me.KfactorB.Size = New System.Drawing.Size(120, 20)
        Me.KfactorB.DecimalPlaces = 3
        Me.KfactorB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KfactorB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Use_K_factor_A.Location = New System.Drawing.Point(176, 121)
        Me.Use_K_factor_A.Name = "Use_K_factor_A"
        Me.Use_K_factor_A.Size = New System.Drawing.Size(160, 24)
        Me.Use_K_factor_A.Text = "Use K factor A"
        Me.Low_labelA.Location = New System.Drawing.Point(6, 153)
        Me.Low_labelA.Name = "Low_labelA"
        Me.Low_labelA.Size = New System.Drawing.Size(160, 20)
        Me.Low_labelA.Text = "Low label A"
        Me.Low_labelA.AutoSize = True
        Me.Low_labelB.Location = New System.Drawing.Point(6, 148)
        Me.Low_labelB.Name = "Low_labelB"
        Me.Low_labelB.Size = New System.Drawing.Size(160, 20)
        Me.Low_labelB.Text = "Low label B"
        Me.Low_labelB.AutoSize = True
        Me.CheckBoxUserLin_A.Location = New System.Drawing.Point(176, 153)
        Me.CheckBoxUserLin_A.Name = "CheckBoxUserLin_A"
        Me.CheckBoxUserLin_A.Size = New System.Drawing.Size(160, 24)
        Me.CheckBoxUserLin_A.Text = "Check Box User Lin A"
        Me.Panel_User_Lin_A.Controls.Add(Me.DataGridChannel1)
        Me.Panel_User_Lin_A.Controls.Add(Me.NoCorrectionPoints)
        Me.Panel_User_Lin_A.Controls.Add(Me.lblsegments1)
        Me.Panel_User_Lin_A.Location = New System.Drawing.Point(6, 368)
        Me.Panel_User_Lin_A.Name = "Panel_User_Lin_A"
        Me.Panel_User_Lin_A.Size = New System.Drawing.Size(352, 248)
        Me.DataGridChannel1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.Size = New System.Drawing.Size(320, 200)
        Me.NoCorrectionPoints.Location = New System.Drawing.Point(176, 6)
        Me.NoCorrectionPoints.Name = "NoCorrectionPoints"
        Me.NoCorrectionPoints.Size = New System.Drawing.Size(120, 20)
        Me.NoCorrectionPoints.DecimalPlaces = 3
        Me.NoCorrectionPoints.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NoCorrectionPoints.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.lblsegments1.Location = New System.Drawing.Point(6, 214)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(160, 20)
        Me.lblsegments1.Text = "segments1"
        Me.lblsegments1.AutoSize = True
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.ButtonPreset10_0V_1)
        Me.Panel1.Controls.Add(Me.txtCalSample_1)
        Me.Panel1.Controls.Add(Me.ButtonPreset0_0V_1)
        Me.Panel1.Controls.Add(Me.TxtCalData_10_0V_1)
        Me.Panel1.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel1.Controls.Add(Me.TxtCalData_0_0V_1)
        Me.Panel1.Controls.Add(Me.ButtonPreset0_5mA_1)
        Me.Panel1.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel1.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.Panel1.Controls.Add(Me.ButtonCal10_0V_1)
        Me.Panel1.Controls.Add(Me.ButtonCal0_0V_1)
        Me.Panel1.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.Panel1.Controls.Add(Me.ButtonCal0_5mA_1)
        Me.Panel1.Location = New System.Drawing.Point(6, 68)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 257)
        Me.Label18.Location = New System.Drawing.Point(6, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 20)
        Me.Label18.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(176, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(160, 20)
        Me.Label20.AutoSize = True
        Me.ButtonPreset10_0V_1.Location = New System.Drawing.Point(6, 34)
        Me.ButtonPreset10_0V_1.Name = "ButtonPreset10_0V_1"
        Me.ButtonPreset10_0V_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonPreset10_0V_1.Text = "SET 10.0 V"
        Me.txtCalSample_1.Location = New System.Drawing.Point(176, 34)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(150, 20)
        Me.ButtonPreset0_0V_1.Location = New System.Drawing.Point(6, 65)
        Me.ButtonPreset0_0V_1.Name = "ButtonPreset0_0V_1"
        Me.ButtonPreset0_0V_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonPreset0_0V_1.Text = "SET 0.0 V"
        Me.TxtCalData_10_0V_1.Location = New System.Drawing.Point(176, 65)
        Me.TxtCalData_10_0V_1.Name = "TxtCalData_10_0V_1"
        Me.TxtCalData_10_0V_1.Size = New System.Drawing.Size(150, 20)
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(6, 96)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonPreset19_5mA_1.Text = "SET 19.5mA"
        Me.TxtCalData_0_0V_1.Location = New System.Drawing.Point(176, 96)
        Me.TxtCalData_0_0V_1.Name = "TxtCalData_0_0V_1"
        Me.TxtCalData_0_0V_1.Size = New System.Drawing.Size(150, 20)
        Me.ButtonPreset0_5mA_1.Location = New System.Drawing.Point(6, 127)
        Me.ButtonPreset0_5mA_1.Name = "ButtonPreset0_5mA_1"
        Me.ButtonPreset0_5mA_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonPreset0_5mA_1.Text = "SET 0.5mA"
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(176, 127)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(150, 20)
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(6, 158)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(150, 20)
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(176, 158)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonCal10_0V_1.Text = "10.0 V CAL"
        Me.ButtonCal0_0V_1.Location = New System.Drawing.Point(6, 189)
        Me.ButtonCal0_0V_1.Name = "ButtonCal0_0V_1"
        Me.ButtonCal0_0V_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonCal0_0V_1.Text = "0.0 V CAL"
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(176, 189)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonCal19_5mA_1.Text = "19.5mA CAL"
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(6, 220)
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(150, 23)
        Me.ButtonCal0_5mA_1.Text = "0.5mA CAL"
        Me.cmdReadCal.Location = New System.Drawing.Point(6, 6)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(150, 23)
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(176, 6)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(150, 23)
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ExitCal.Location = New System.Drawing.Point(6, 37)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(150, 23)
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ButtonReadHistory.Location = New System.Drawing.Point(6, 6)
        Me.ButtonReadHistory.Name = "ButtonReadHistory"
        Me.ButtonReadHistory.Size = New System.Drawing.Size(150, 23)
        Me.ButtonReadHistory.Text = "Read History"
        Me.Label8.Location = New System.Drawing.Point(176, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.AutoSize = True
        Me.turbineOperationalTime.Location = New System.Drawing.Point(346, 6)
        Me.turbineOperationalTime.Name = "turbineOperationalTime"
        Me.turbineOperationalTime.Size = New System.Drawing.Size(160, 20)
        Me.turbineOperationalTime.Text = "turbine Operational Time"
        Me.turbineOperationalTime.AutoSize = True
        Me.PanelCalibration.Controls.Add(Me.Panel1)
        Me.PanelCalibration.Controls.Add(Me.cmdReadCal)
        Me.PanelCalibration.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCalibration.Controls.Add(Me.ExitCal)
        Me.PanelCalibration.Location = New System.Drawing.Point(6, 928)
        Me.PanelCalibration.Name = "PanelCalibration"
        Me.PanelCalibration.Size = New System.Drawing.Size(370, 337)
        Me.OperationalTime.Location = New System.Drawing.Point(516, 6)
        Me.OperationalTime.Name = "OperationalTime"
        Me.OperationalTime.Size = New System.Drawing.Size(160, 20)
        Me.OperationalTime.Text = "Operational Time"
        Me.OperationalTime.AutoSize = True
        Me.Labeloptime.Location = New System.Drawing.Point(6, 37)
        Me.Labeloptime.Name = "Labeloptime"
        Me.Labeloptime.Size = New System.Drawing.Size(160, 20)
        Me.Labeloptime.Text = "optime"
        Me.Labeloptime.AutoSize = True
        Me.sensorBmaxFreq.Location = New System.Drawing.Point(176, 37)
        Me.sensorBmaxFreq.Name = "sensorBmaxFreq"
        Me.sensorBmaxFreq.Size = New System.Drawing.Size(160, 20)
        Me.sensorBmaxFreq.Text = "sensor Bmax Freq"
        Me.sensorBmaxFreq.AutoSize = True
        Me.SensorAMaxfreq.Location = New System.Drawing.Point(346, 37)
        Me.SensorAMaxfreq.Name = "SensorAMaxfreq"
        Me.SensorAMaxfreq.Size = New System.Drawing.Size(160, 20)
        Me.SensorAMaxfreq.Text = "Sensor A Maxfreq"
        Me.SensorAMaxfreq.AutoSize = True
        Me.History.Controls.Add(Me.ButtonReadHistory)
        Me.History.Controls.Add(Me.Label8)
        Me.History.Controls.Add(Me.turbineOperationalTime)
        Me.History.Controls.Add(Me.OperationalTime)
        Me.History.Controls.Add(Me.Labeloptime)
        Me.History.Controls.Add(Me.sensorBmaxFreq)
        Me.History.Controls.Add(Me.SensorAMaxfreq)
        Me.History.Controls.Add(Me.ButtonresetHistory)
        Me.History.Controls.Add(Me.SoftwareVersion)
        Me.History.Controls.Add(Me.powerup)
        Me.History.Controls.Add(Me.DeviceLabel)
        Me.History.Controls.Add(Me.Label14)
        Me.History.Name = "History"
        Me.History.Size = New System.Drawing.Size(692, 838)
        Me.History.Text = "History"
        Me.ButtonresetHistory.Location = New System.Drawing.Point(516, 37)
        Me.ButtonresetHistory.Name = "ButtonresetHistory"
        Me.ButtonresetHistory.Size = New System.Drawing.Size(150, 23)
        Me.ButtonresetHistory.Text = "reset History"
        Me.SoftwareVersion.Location = New System.Drawing.Point(6, 68)
        Me.SoftwareVersion.Name = "SoftwareVersion"
        Me.SoftwareVersion.Size = New System.Drawing.Size(160, 20)
        Me.SoftwareVersion.Text = "Software Version"
        Me.SoftwareVersion.AutoSize = True
        Me.powerup.Location = New System.Drawing.Point(176, 68)
        Me.powerup.Name = "powerup"
        Me.powerup.Size = New System.Drawing.Size(160, 20)
        Me.powerup.Text = "powerup"
        Me.powerup.AutoSize = True
        Me.DeviceLabel.Location = New System.Drawing.Point(346, 68)
        Me.DeviceLabel.Name = "DeviceLabel"
        Me.DeviceLabel.Size = New System.Drawing.Size(160, 20)
        Me.DeviceLabel.Text = "Device Label"
        Me.DeviceLabel.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(516, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 20)
        Me.Label14.AutoSize = True
        Me.Panel_no_total.Controls.Add(Me.Label29)
        Me.Panel_no_total.Controls.Add(Me.Label33)
        Me.Panel_no_total.Location = New System.Drawing.Point(6, 786)
        Me.Panel_no_total.Name = "Panel_no_total"
        Me.Panel_no_total.Size = New System.Drawing.Size(352, 40)
        Me.Label29.Location = New System.Drawing.Point(6, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(160, 20)
        Me.Label29.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(176, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(160, 20)
        Me.Label33.AutoSize = True
        Me.Timer2.Interval = 300
        Me.Timer3.Interval = 300
        Me.Timer4.Interval = 300
        Me.Timer5.Interval = 300
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1094, 760)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.PanelCalibration)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "VALNOTRA1600F"
        Me.Text = "VALNOTRA1600F"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
