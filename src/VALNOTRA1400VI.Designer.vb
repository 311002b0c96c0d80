Partial Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form

    'NOTA: the following procedure is needed by the Windows Form Designer
    'Can be modified using Windows Form Designer.  
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1400VI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ProcessUnits = New System.Windows.Forms.TextBox()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.PresetValue = New System.Windows.Forms.Panel()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.signal_Label_1 = New System.Windows.Forms.Label()
        Me.Preset_signal_value = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.signal_Label_3 = New System.Windows.Forms.Label()
        Me.signal_Label_2 = New System.Windows.Forms.Label()
        Me.HighProcess = New System.Windows.Forms.NumericUpDown()
        Me.LowProcess = New System.Windows.Forms.NumericUpDown()
        Me.Process_Units_label_1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MinSignal = New System.Windows.Forms.NumericUpDown()
        Me.Process_Units_label_2 = New System.Windows.Forms.Label()
        Me.MaxSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelSignalSet = New System.Windows.Forms.Panel()
        Me.Cb0SignalSelect = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ConnectionWizardButton = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.percent_out_2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mAOUT_2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Profile_data = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.percent_out = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ElectricalSignal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadLiveData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelOutputRange_1 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CboOut_1_source = New System.Windows.Forms.ComboBox()
        Me.Paneloutput = New System.Windows.Forms.Panel()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LowRangeOut1 = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.HighRangeOut1 = New System.Windows.Forms.NumericUpDown()
        Me.output_1_units = New System.Windows.Forms.Label()
        Me.Panelactive_range_1 = New System.Windows.Forms.Panel()
        Me.cmdCal20mA_1 = New System.Windows.Forms.Button()
        Me.cmdCal4mA_1 = New System.Windows.Forms.Button()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Labelerrorout = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ErrorOutSignal_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panelcal = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me._50V_signal = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me._20V_Signal = New System.Windows.Forms.Label()
        Me.mA_Signal = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.FinalCalBox = New System.Windows.Forms.TextBox()
        Me.txtcalStage = New System.Windows.Forms.TextBox()
        Me.FirstLineCalBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtCal50V = New System.Windows.Forms.TextBox()
        Me.ButtonCal_50V = New System.Windows.Forms.Button()
        Me.ButtonCal_20V = New System.Windows.Forms.Button()
        Me.txtCal20V = New System.Windows.Forms.TextBox()
        Me.txtCal0V = New System.Windows.Forms.TextBox()
        Me.ButtonCal_0V = New System.Windows.Forms.Button()
        Me.ButtonCal_20mA = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCal20mA = New System.Windows.Forms.TextBox()
        Me.txtCal0mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal_0mA = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.ADC_COUNTS = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset4_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4_0mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4mA_1 = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.PresetOutputcheckBox = New System.Windows.Forms.TabControl()
        Me.Signal = New System.Windows.Forms.TabPage()
        Me.Profile = New System.Windows.Forms.TabPage()
        Me.Profile_units = New System.Windows.Forms.TextBox()
        Me.profile_units_label_2 = New System.Windows.Forms.Label()
        Me.profile_units_label_1 = New System.Windows.Forms.Label()
        Me.signal_Label_5 = New System.Windows.Forms.Label()
        Me.signal_Label_4 = New System.Windows.Forms.Label()
        Me.Max_PV_profile = New System.Windows.Forms.NumericUpDown()
        Me.Min_PV_profile = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.min_signal_profile = New System.Windows.Forms.NumericUpDown()
        Me.Max_signal_profile = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridProfile = New System.Windows.Forms.DataGridView()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Out1 = New System.Windows.Forms.TabPage()
        Me.Out2 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PanelOutputRange_2 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CboOut_2_source = New System.Windows.Forms.ComboBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LowRangeOut2 = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.HighRangeOut2 = New System.Windows.Forms.NumericUpDown()
        Me.output_2_units = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.cmdCal20mA_2 = New System.Windows.Forms.Button()
        Me.cmdCal4mA_2 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ErrorOutSignal_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Functions = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.tag_label = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CboButtons = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PresetValue.SuspendLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSignalSet.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelOutputRange_1.SuspendLayout()
        Me.Paneloutput.SuspendLayout()
        CType(Me.LowRangeOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighRangeOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelactive_range_1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.ErrorOutSignal_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelcal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PresetOutputcheckBox.SuspendLayout()
        Me.Signal.SuspendLayout()
        Me.Profile.SuspendLayout()
        CType(Me.Max_PV_profile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min_PV_profile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.min_signal_profile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Max_signal_profile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Out1.SuspendLayout()
        Me.Out2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.PanelOutputRange_2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.LowRangeOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighRangeOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.ErrorOutSignal_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Functions.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ProcessUnits)
        Me.Panel1.Controls.Add(Me.PresetInput)
        Me.Panel1.Controls.Add(Me.PresetValue)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.signal_Label_3)
        Me.Panel1.Controls.Add(Me.signal_Label_2)
        Me.Panel1.Controls.Add(Me.HighProcess)
        Me.Panel1.Controls.Add(Me.LowProcess)
        Me.Panel1.Controls.Add(Me.Process_Units_label_1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.MinSignal)
        Me.Panel1.Controls.Add(Me.Process_Units_label_2)
        Me.Panel1.Controls.Add(Me.MaxSignal)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.PanelSignalSet)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(532, 405)
        Me.Panel1.TabIndex = 182
        '
        'ProcessUnits
        '
        Me.ProcessUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessUnits.Location = New System.Drawing.Point(146, 174)
        Me.ProcessUnits.MaxLength = 10
        Me.ProcessUnits.Name = "ProcessUnits"
        Me.ProcessUnits.Size = New System.Drawing.Size(140, 23)
        Me.ProcessUnits.TabIndex = 3
        Me.ProcessUnits.Text = "**********"
        Me.ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(25, 86)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(110, 20)
        Me.PresetInput.TabIndex = 1
        Me.PresetInput.Text = "Preset Signal "
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PresetValue
        '
        Me.PresetValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PresetValue.Controls.Add(Me.Label93)
        Me.PresetValue.Controls.Add(Me.signal_Label_1)
        Me.PresetValue.Controls.Add(Me.Preset_signal_value)
        Me.PresetValue.Location = New System.Drawing.Point(222, 79)
        Me.PresetValue.Name = "PresetValue"
        Me.PresetValue.Size = New System.Drawing.Size(222, 41)
        Me.PresetValue.TabIndex = 408
        Me.PresetValue.Visible = False
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(14, 8)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(70, 16)
        Me.Label93.TabIndex = 330
        Me.Label93.Text = "Set Point : "
        '
        'signal_Label_1
        '
        Me.signal_Label_1.AutoSize = True
        Me.signal_Label_1.Location = New System.Drawing.Point(176, 8)
        Me.signal_Label_1.Name = "signal_Label_1"
        Me.signal_Label_1.Size = New System.Drawing.Size(28, 16)
        Me.signal_Label_1.TabIndex = 428
        Me.signal_Label_1.Text = "mA"
        '
        'Preset_signal_value
        '
        Me.Preset_signal_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_signal_value.DecimalPlaces = 3
        Me.Preset_signal_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_signal_value.ForeColor = System.Drawing.Color.Blue
        Me.Preset_signal_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_signal_value.Location = New System.Drawing.Point(90, 4)
        Me.Preset_signal_value.Maximum = New Decimal(New Integer() {51, 0, 0, 0})
        Me.Preset_signal_value.Minimum = New Decimal(New Integer() {51, 0, 0, -2147483648})
        Me.Preset_signal_value.Name = "Preset_signal_value"
        Me.Preset_signal_value.Size = New System.Drawing.Size(80, 24)
        Me.Preset_signal_value.TabIndex = 2
        Me.Preset_signal_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(22, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 434
        Me.Label18.Text = "Process Units :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'signal_Label_3
        '
        Me.signal_Label_3.AutoSize = True
        Me.signal_Label_3.Location = New System.Drawing.Point(258, 266)
        Me.signal_Label_3.Name = "signal_Label_3"
        Me.signal_Label_3.Size = New System.Drawing.Size(28, 16)
        Me.signal_Label_3.TabIndex = 433
        Me.signal_Label_3.Text = "mA"
        '
        'signal_Label_2
        '
        Me.signal_Label_2.AutoSize = True
        Me.signal_Label_2.Location = New System.Drawing.Point(258, 216)
        Me.signal_Label_2.Name = "signal_Label_2"
        Me.signal_Label_2.Size = New System.Drawing.Size(28, 16)
        Me.signal_Label_2.TabIndex = 432
        Me.signal_Label_2.Text = "mA"
        '
        'HighProcess
        '
        Me.HighProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighProcess.DecimalPlaces = 3
        Me.HighProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.HighProcess.ForeColor = System.Drawing.Color.Red
        Me.HighProcess.Location = New System.Drawing.Point(312, 262)
        Me.HighProcess.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.HighProcess.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.HighProcess.Name = "HighProcess"
        Me.HighProcess.Size = New System.Drawing.Size(120, 24)
        Me.HighProcess.TabIndex = 7
        Me.HighProcess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HighProcess.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LowProcess
        '
        Me.LowProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LowProcess.DecimalPlaces = 3
        Me.LowProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LowProcess.ForeColor = System.Drawing.Color.Red
        Me.LowProcess.Location = New System.Drawing.Point(312, 212)
        Me.LowProcess.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.LowProcess.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.LowProcess.Name = "LowProcess"
        Me.LowProcess.Size = New System.Drawing.Size(120, 24)
        Me.LowProcess.TabIndex = 5
        Me.LowProcess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Process_Units_label_1
        '
        Me.Process_Units_label_1.AutoSize = True
        Me.Process_Units_label_1.Location = New System.Drawing.Point(438, 216)
        Me.Process_Units_label_1.Name = "Process_Units_label_1"
        Me.Process_Units_label_1.Size = New System.Drawing.Size(53, 16)
        Me.Process_Units_label_1.TabIndex = 429
        Me.Process_Units_label_1.Text = "*********"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(42, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 16)
        Me.Label10.TabIndex = 428
        Me.Label10.Text = "High Scale :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(47, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 16)
        Me.Label8.TabIndex = 427
        Me.Label8.Text = "Low Scale :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(10, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 20)
        Me.Label6.TabIndex = 426
        Me.Label6.Text = "Signal to Linear Process :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MinSignal
        '
        Me.MinSignal.DecimalPlaces = 3
        Me.MinSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MinSignal.ForeColor = System.Drawing.Color.Blue
        Me.MinSignal.Location = New System.Drawing.Point(146, 212)
        Me.MinSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinSignal.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.MinSignal.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.MinSignal.Name = "MinSignal"
        Me.MinSignal.Size = New System.Drawing.Size(108, 24)
        Me.MinSignal.TabIndex = 4
        Me.MinSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MinSignal.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Process_Units_label_2
        '
        Me.Process_Units_label_2.AutoSize = True
        Me.Process_Units_label_2.Location = New System.Drawing.Point(438, 266)
        Me.Process_Units_label_2.Name = "Process_Units_label_2"
        Me.Process_Units_label_2.Size = New System.Drawing.Size(58, 16)
        Me.Process_Units_label_2.TabIndex = 424
        Me.Process_Units_label_2.Text = "**********"
        '
        'MaxSignal
        '
        Me.MaxSignal.DecimalPlaces = 3
        Me.MaxSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MaxSignal.ForeColor = System.Drawing.Color.Blue
        Me.MaxSignal.Location = New System.Drawing.Point(146, 262)
        Me.MaxSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxSignal.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.MaxSignal.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.MaxSignal.Name = "MaxSignal"
        Me.MaxSignal.Size = New System.Drawing.Size(108, 24)
        Me.MaxSignal.TabIndex = 6
        Me.MaxSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MaxSignal.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(10, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 406
        Me.Label2.Text = "Signal :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelSignalSet
        '
        Me.PanelSignalSet.Controls.Add(Me.Cb0SignalSelect)
        Me.PanelSignalSet.Controls.Add(Me.Label66)
        Me.PanelSignalSet.Controls.Add(Me.Label63)
        Me.PanelSignalSet.Location = New System.Drawing.Point(12, 28)
        Me.PanelSignalSet.Name = "PanelSignalSet"
        Me.PanelSignalSet.Size = New System.Drawing.Size(501, 39)
        Me.PanelSignalSet.TabIndex = 0
        '
        'Cb0SignalSelect
        '
        Me.Cb0SignalSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb0SignalSelect.FormattingEnabled = True
        Me.Cb0SignalSelect.Items.AddRange(New Object() {"(0 to 20)mA", "(0 to 20)V", "(0 to 50)V"})
        Me.Cb0SignalSelect.Location = New System.Drawing.Point(134, 6)
        Me.Cb0SignalSelect.Name = "Cb0SignalSelect"
        Me.Cb0SignalSelect.Size = New System.Drawing.Size(140, 24)
        Me.Cb0SignalSelect.TabIndex = 0
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(10, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(112, 16)
        Me.Label66.TabIndex = 405
        Me.Label66.Text = "Select Signal  :"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(10, 9)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(0, 16)
        Me.Label63.TabIndex = 404
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ConnectionWizardButton
        '
        Me.ConnectionWizardButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionWizardButton.Location = New System.Drawing.Point(135, 339)
        Me.ConnectionWizardButton.Name = "ConnectionWizardButton"
        Me.ConnectionWizardButton.Size = New System.Drawing.Size(119, 22)
        Me.ConnectionWizardButton.TabIndex = 28
        Me.ConnectionWizardButton.Text = "Connection Diagram"
        Me.ConnectionWizardButton.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.percent_out_2)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.mAOUT_2)
        Me.Panel3.Controls.Add(Me.ConnectionWizardButton)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Profile_data)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.percent_out)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSignal)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!)
        Me.Panel3.Location = New System.Drawing.Point(576, 57)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(262, 366)
        Me.Panel3.TabIndex = 185
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(135, 186)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 16)
        Me.Label21.TabIndex = 244
        Me.Label21.Text = "% Output 2 :"
        '
        'percent_out_2
        '
        Me.percent_out_2.BackColor = System.Drawing.Color.Black
        Me.percent_out_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percent_out_2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent_out_2.ForeColor = System.Drawing.Color.White
        Me.percent_out_2.Location = New System.Drawing.Point(130, 202)
        Me.percent_out_2.Name = "percent_out_2"
        Me.percent_out_2.Size = New System.Drawing.Size(124, 25)
        Me.percent_out_2.TabIndex = 243
        Me.percent_out_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(133, 244)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 16)
        Me.Label16.TabIndex = 242
        Me.Label16.Text = "Output Signal 2 :"
        '
        'mAOUT_2
        '
        Me.mAOUT_2.BackColor = System.Drawing.Color.Black
        Me.mAOUT_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT_2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT_2.ForeColor = System.Drawing.Color.White
        Me.mAOUT_2.Location = New System.Drawing.Point(138, 260)
        Me.mAOUT_2.Name = "mAOUT_2"
        Me.mAOUT_2.Size = New System.Drawing.Size(116, 25)
        Me.mAOUT_2.TabIndex = 241
        Me.mAOUT_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(5, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(249, 16)
        Me.Label26.TabIndex = 162
        Me.Label26.Text = "Profile :"
        '
        'Profile_data
        '
        Me.Profile_data.BackColor = System.Drawing.Color.Black
        Me.Profile_data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Profile_data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_data.ForeColor = System.Drawing.Color.White
        Me.Profile_data.Location = New System.Drawing.Point(6, 152)
        Me.Profile_data.Name = "Profile_data"
        Me.Profile_data.Size = New System.Drawing.Size(248, 25)
        Me.Profile_data.TabIndex = 161
        Me.Profile_data.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!)
        Me.Label19.Location = New System.Drawing.Point(4, 309)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 27)
        Me.Label19.TabIndex = 160
        Me.Label19.Text = "Note: Device needs to be powered to display correct readings"
        '
        'percent_out
        '
        Me.percent_out.BackColor = System.Drawing.Color.Black
        Me.percent_out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percent_out.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent_out.ForeColor = System.Drawing.Color.White
        Me.percent_out.Location = New System.Drawing.Point(4, 202)
        Me.percent_out.Name = "percent_out"
        Me.percent_out.Size = New System.Drawing.Size(120, 25)
        Me.percent_out.TabIndex = 159
        Me.percent_out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 16)
        Me.Label12.TabIndex = 158
        Me.Label12.Text = "% Output 1 :"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "Output Signal 1 :"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.White
        Me.mAOUT.Location = New System.Drawing.Point(4, 260)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(119, 25)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.White
        Me.ProcessData.Location = New System.Drawing.Point(7, 95)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(247, 25)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(250, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process :"
        '
        'ElectricalSignal
        '
        Me.ElectricalSignal.BackColor = System.Drawing.Color.Black
        Me.ElectricalSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSignal.ForeColor = System.Drawing.Color.White
        Me.ElectricalSignal.Location = New System.Drawing.Point(6, 42)
        Me.ElectricalSignal.Name = "ElectricalSignal"
        Me.ElectricalSignal.Size = New System.Drawing.Size(248, 25)
        Me.ElectricalSignal.TabIndex = 146
        Me.ElectricalSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(249, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Sensor  Signal :"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 28)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Data :"
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.PanelMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(576, 428)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(262, 58)
        Me.PanelMonitor.TabIndex = 157
        '
        'ScanRate
        '
        Me.ScanRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(110, 21)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(44, 21)
        Me.ScanRate.TabIndex = 29
        Me.ScanRate.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = Global.SysaRex.My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(169, 21)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 30
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(27, 23)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins):"
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = Global.SysaRex.My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(169, 21)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(-1, 3)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(91, 23)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ReadLiveData, Me.ToolStripSeparator6, Me.ToolStripDropDownButton1, Me.ToolStripSeparator3, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator5, Me.ToolStripButtonScan, Me.Warning, Me.ToolStripSeparator4, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(845, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = Global.SysaRex.My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Re" & _
            "turn to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = Global.SysaRex.My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send confi" & _
            "guration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = Global.SysaRex.My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve " & _
            "configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ReadLiveData
        '
        Me.ReadLiveData.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ReadLiveData.Enabled = False
        Me.ReadLiveData.Image = Global.SysaRex.My.Resources.Resources.teacherreading
        Me.ReadLiveData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadLiveData.Name = "ReadLiveData"
        Me.ReadLiveData.Size = New System.Drawing.Size(23, 22)
        Me.ReadLiveData.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process d" & _
            "ata from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStripDropDownButton1.Image = Global.SysaRex.My.Resources.Resources.floppy1
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ToolTipText = "Save & Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = Global.SysaRex.My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(55, 20)
        Me.ToolStripButtonFileSave.Text = "Save"
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curre" & _
            "nt configuration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = Global.SysaRex.My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripButtonFileLoad.Text = "Open"
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a c" & _
            "onfiguration file into the editor."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily" & _
            " save the configuration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load tempora" & _
            "rily saved configuration."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonScan
        '
        Me.ToolStripButtonScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonScan.Enabled = False
        Me.ToolStripButtonScan.Image = Global.SysaRex.My.Resources.Resources.record8
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data" & _
            " at an adjustable rate."
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.Red
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(0, 22)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is o" & _
            "ut of sync."
        Me.Warning.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.ForeColor = System.Drawing.Color.Black
        Me.Help.Image = Global.SysaRex.My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 22)
        Me.Help.Text = "? HELP"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document " & _
            "which contains the instructions." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PanelOutputRange_1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(12, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(525, 383)
        Me.Panel2.TabIndex = 192
        '
        'PanelOutputRange_1
        '
        Me.PanelOutputRange_1.Controls.Add(Me.Label23)
        Me.PanelOutputRange_1.Controls.Add(Me.CboOut_1_source)
        Me.PanelOutputRange_1.Controls.Add(Me.Paneloutput)
        Me.PanelOutputRange_1.Controls.Add(Me.Panelactive_range_1)
        Me.PanelOutputRange_1.Controls.Add(Me.Panel10)
        Me.PanelOutputRange_1.Location = New System.Drawing.Point(3, 29)
        Me.PanelOutputRange_1.Name = "PanelOutputRange_1"
        Me.PanelOutputRange_1.Size = New System.Drawing.Size(508, 323)
        Me.PanelOutputRange_1.TabIndex = 359
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 16)
        Me.Label23.TabIndex = 362
        Me.Label23.Text = "Signal Source :"
        '
        'CboOut_1_source
        '
        Me.CboOut_1_source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOut_1_source.FormattingEnabled = True
        Me.CboOut_1_source.Items.AddRange(New Object() {"Process ", "Profile"})
        Me.CboOut_1_source.Location = New System.Drawing.Point(232, 13)
        Me.CboOut_1_source.Name = "CboOut_1_source"
        Me.CboOut_1_source.Size = New System.Drawing.Size(215, 24)
        Me.CboOut_1_source.TabIndex = 14
        '
        'Paneloutput
        '
        Me.Paneloutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Paneloutput.Controls.Add(Me.lblSetpointA)
        Me.Paneloutput.Controls.Add(Me.Label9)
        Me.Paneloutput.Controls.Add(Me.LowRangeOut1)
        Me.Paneloutput.Controls.Add(Me.lblHighBandA)
        Me.Paneloutput.Controls.Add(Me.HighRangeOut1)
        Me.Paneloutput.Controls.Add(Me.output_1_units)
        Me.Paneloutput.Location = New System.Drawing.Point(13, 55)
        Me.Paneloutput.Name = "Paneloutput"
        Me.Paneloutput.Size = New System.Drawing.Size(481, 85)
        Me.Paneloutput.TabIndex = 197
        '
        'lblSetpointA
        '
        Me.lblSetpointA.BackColor = System.Drawing.Color.Transparent
        Me.lblSetpointA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(3, 2)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(119, 16)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "Manual Range :"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 18)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "4mA :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LowRangeOut1
        '
        Me.LowRangeOut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LowRangeOut1.DecimalPlaces = 2
        Me.LowRangeOut1.ForeColor = System.Drawing.Color.Red
        Me.LowRangeOut1.Location = New System.Drawing.Point(20, 42)
        Me.LowRangeOut1.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.LowRangeOut1.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.LowRangeOut1.Name = "LowRangeOut1"
        Me.LowRangeOut1.Size = New System.Drawing.Size(181, 23)
        Me.LowRangeOut1.TabIndex = 15
        Me.LowRangeOut1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(219, 23)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(181, 18)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "20mA :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HighRangeOut1
        '
        Me.HighRangeOut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighRangeOut1.DecimalPlaces = 3
        Me.HighRangeOut1.ForeColor = System.Drawing.Color.Red
        Me.HighRangeOut1.Location = New System.Drawing.Point(219, 42)
        Me.HighRangeOut1.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.HighRangeOut1.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.HighRangeOut1.Name = "HighRangeOut1"
        Me.HighRangeOut1.Size = New System.Drawing.Size(181, 23)
        Me.HighRangeOut1.TabIndex = 16
        Me.HighRangeOut1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRangeOut1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'output_1_units
        '
        Me.output_1_units.AutoSize = True
        Me.output_1_units.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.output_1_units.Location = New System.Drawing.Point(406, 44)
        Me.output_1_units.Name = "output_1_units"
        Me.output_1_units.Size = New System.Drawing.Size(28, 16)
        Me.output_1_units.TabIndex = 262
        Me.output_1_units.Text = "mA"
        '
        'Panelactive_range_1
        '
        Me.Panelactive_range_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panelactive_range_1.Controls.Add(Me.cmdCal20mA_1)
        Me.Panelactive_range_1.Controls.Add(Me.cmdCal4mA_1)
        Me.Panelactive_range_1.Controls.Add(Me.labelLiveCal)
        Me.Panelactive_range_1.Location = New System.Drawing.Point(13, 155)
        Me.Panelactive_range_1.Name = "Panelactive_range_1"
        Me.Panelactive_range_1.Size = New System.Drawing.Size(481, 72)
        Me.Panelactive_range_1.TabIndex = 360
        '
        'cmdCal20mA_1
        '
        Me.cmdCal20mA_1.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA_1.Location = New System.Drawing.Point(258, 25)
        Me.cmdCal20mA_1.Name = "cmdCal20mA_1"
        Me.cmdCal20mA_1.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal20mA_1.TabIndex = 18
        Me.cmdCal20mA_1.Text = "20mA"
        Me.cmdCal20mA_1.UseVisualStyleBackColor = False
        '
        'cmdCal4mA_1
        '
        Me.cmdCal4mA_1.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA_1.Location = New System.Drawing.Point(62, 25)
        Me.cmdCal4mA_1.Name = "cmdCal4mA_1"
        Me.cmdCal4mA_1.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal4mA_1.TabIndex = 17
        Me.cmdCal4mA_1.Text = "4mA"
        Me.cmdCal4mA_1.UseVisualStyleBackColor = False
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLiveCal.Location = New System.Drawing.Point(2, 2)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(119, 19)
        Me.labelLiveCal.TabIndex = 270
        Me.labelLiveCal.Text = "Active Range :"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Labelerrorout)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.ErrorOutSignal_1)
        Me.Panel10.Location = New System.Drawing.Point(13, 242)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(481, 61)
        Me.Panel10.TabIndex = 274
        '
        'Labelerrorout
        '
        Me.Labelerrorout.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelerrorout.Location = New System.Drawing.Point(2, 2)
        Me.Labelerrorout.Name = "Labelerrorout"
        Me.Labelerrorout.Size = New System.Drawing.Size(102, 20)
        Me.Labelerrorout.TabIndex = 272
        Me.Labelerrorout.Text = "Error Signal :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(356, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 16)
        Me.Label14.TabIndex = 273
        Me.Label14.Text = "mA"
        '
        'ErrorOutSignal_1
        '
        Me.ErrorOutSignal_1.BackColor = System.Drawing.Color.White
        Me.ErrorOutSignal_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorOutSignal_1.DecimalPlaces = 3
        Me.ErrorOutSignal_1.ForeColor = System.Drawing.Color.Green
        Me.ErrorOutSignal_1.Location = New System.Drawing.Point(258, 19)
        Me.ErrorOutSignal_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ErrorOutSignal_1.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.ErrorOutSignal_1.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.ErrorOutSignal_1.Name = "ErrorOutSignal_1"
        Me.ErrorOutSignal_1.Size = New System.Drawing.Size(92, 23)
        Me.ErrorOutSignal_1.TabIndex = 19
        Me.ErrorOutSignal_1.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(-1, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 20)
        Me.Label1.TabIndex = 257
        Me.Label1.Text = "Output 1 ( 4 to 20 ) mA :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panelcal
        '
        Me.Panelcal.Controls.Add(Me.Label33)
        Me.Panelcal.Controls.Add(Me._50V_signal)
        Me.Panelcal.Controls.Add(Me.Label27)
        Me.Panelcal.Controls.Add(Me.Label25)
        Me.Panelcal.Controls.Add(Me._20V_Signal)
        Me.Panelcal.Controls.Add(Me.mA_Signal)
        Me.Panelcal.Controls.Add(Me.Panel6)
        Me.Panelcal.Controls.Add(Me.Panel7)
        Me.Panelcal.Controls.Add(Me.ButtonFactoryReset)
        Me.Panelcal.Controls.Add(Me.ADC_COUNTS)
        Me.Panelcal.Controls.Add(Me.Panel9)
        Me.Panelcal.Controls.Add(Me.cmdReadCal)
        Me.Panelcal.Controls.Add(Me.Label15)
        Me.Panelcal.Controls.Add(Me.ExitCal)
        Me.Panelcal.Location = New System.Drawing.Point(7, 496)
        Me.Panelcal.Name = "Panelcal"
        Me.Panelcal.Size = New System.Drawing.Size(831, 174)
        Me.Panelcal.TabIndex = 194
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label33.Location = New System.Drawing.Point(672, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 16)
        Me.Label33.TabIndex = 254
        Me.Label33.Text = "50V "
        '
        '_50V_signal
        '
        Me._50V_signal.BackColor = System.Drawing.Color.Black
        Me._50V_signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._50V_signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._50V_signal.ForeColor = System.Drawing.Color.White
        Me._50V_signal.Location = New System.Drawing.Point(726, 93)
        Me._50V_signal.Name = "_50V_signal"
        Me._50V_signal.Size = New System.Drawing.Size(90, 25)
        Me._50V_signal.TabIndex = 253
        Me._50V_signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label27.Location = New System.Drawing.Point(672, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(34, 16)
        Me.Label27.TabIndex = 252
        Me.Label27.Text = "20V "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label25.Location = New System.Drawing.Point(672, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 16)
        Me.Label25.TabIndex = 251
        Me.Label25.Text = "mA"
        '
        '_20V_Signal
        '
        Me._20V_Signal.BackColor = System.Drawing.Color.Black
        Me._20V_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._20V_Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._20V_Signal.ForeColor = System.Drawing.Color.White
        Me._20V_Signal.Location = New System.Drawing.Point(726, 64)
        Me._20V_Signal.Name = "_20V_Signal"
        Me._20V_Signal.Size = New System.Drawing.Size(90, 25)
        Me._20V_Signal.TabIndex = 250
        Me._20V_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mA_Signal
        '
        Me.mA_Signal.BackColor = System.Drawing.Color.Black
        Me.mA_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_Signal.ForeColor = System.Drawing.Color.White
        Me.mA_Signal.Location = New System.Drawing.Point(726, 36)
        Me.mA_Signal.Name = "mA_Signal"
        Me.mA_Signal.Size = New System.Drawing.Size(90, 25)
        Me.mA_Signal.TabIndex = 249
        Me.mA_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.FinalCalBox)
        Me.Panel6.Controls.Add(Me.txtcalStage)
        Me.Panel6.Controls.Add(Me.FirstLineCalBox)
        Me.Panel6.Controls.Add(Me.Label24)
        Me.Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Panel6.Location = New System.Drawing.Point(6, 133)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(540, 38)
        Me.Panel6.TabIndex = 246
        '
        'FinalCalBox
        '
        Me.FinalCalBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FinalCalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinalCalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.FinalCalBox.Location = New System.Drawing.Point(336, 8)
        Me.FinalCalBox.Name = "FinalCalBox"
        Me.FinalCalBox.ReadOnly = True
        Me.FinalCalBox.Size = New System.Drawing.Size(192, 22)
        Me.FinalCalBox.TabIndex = 223
        Me.FinalCalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtcalStage
        '
        Me.txtcalStage.BackColor = System.Drawing.Color.White
        Me.txtcalStage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcalStage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtcalStage.Location = New System.Drawing.Point(81, 8)
        Me.txtcalStage.Name = "txtcalStage"
        Me.txtcalStage.ReadOnly = True
        Me.txtcalStage.Size = New System.Drawing.Size(51, 22)
        Me.txtcalStage.TabIndex = 225
        '
        'FirstLineCalBox
        '
        Me.FirstLineCalBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FirstLineCalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FirstLineCalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.FirstLineCalBox.Location = New System.Drawing.Point(138, 8)
        Me.FirstLineCalBox.Name = "FirstLineCalBox"
        Me.FirstLineCalBox.ReadOnly = True
        Me.FirstLineCalBox.Size = New System.Drawing.Size(192, 22)
        Me.FirstLineCalBox.TabIndex = 222
        Me.FirstLineCalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label24.Location = New System.Drawing.Point(6, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 16)
        Me.Label24.TabIndex = 224
        Me.Label24.Text = " Cal Stage"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.txtCal50V)
        Me.Panel7.Controls.Add(Me.ButtonCal_50V)
        Me.Panel7.Controls.Add(Me.ButtonCal_20V)
        Me.Panel7.Controls.Add(Me.txtCal20V)
        Me.Panel7.Controls.Add(Me.txtCal0V)
        Me.Panel7.Controls.Add(Me.ButtonCal_0V)
        Me.Panel7.Controls.Add(Me.ButtonCal_20mA)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.txtCal0mA)
        Me.Panel7.Controls.Add(Me.ButtonCal_0mA)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(6, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(347, 124)
        Me.Panel7.TabIndex = 245
        '
        'txtCal50V
        '
        Me.txtCal50V.BackColor = System.Drawing.Color.White
        Me.txtCal50V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal50V.Location = New System.Drawing.Point(265, 82)
        Me.txtCal50V.Name = "txtCal50V"
        Me.txtCal50V.ReadOnly = True
        Me.txtCal50V.Size = New System.Drawing.Size(69, 22)
        Me.txtCal50V.TabIndex = 127
        '
        'ButtonCal_50V
        '
        Me.ButtonCal_50V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal_50V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_50V.Location = New System.Drawing.Point(183, 82)
        Me.ButtonCal_50V.Name = "ButtonCal_50V"
        Me.ButtonCal_50V.Size = New System.Drawing.Size(78, 22)
        Me.ButtonCal_50V.TabIndex = 126
        Me.ButtonCal_50V.Text = "Cal 50V"
        Me.ButtonCal_50V.UseVisualStyleBackColor = False
        '
        'ButtonCal_20V
        '
        Me.ButtonCal_20V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal_20V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_20V.Location = New System.Drawing.Point(183, 54)
        Me.ButtonCal_20V.Name = "ButtonCal_20V"
        Me.ButtonCal_20V.Size = New System.Drawing.Size(78, 22)
        Me.ButtonCal_20V.TabIndex = 125
        Me.ButtonCal_20V.Text = "Cal 20V"
        Me.ButtonCal_20V.UseVisualStyleBackColor = False
        '
        'txtCal20V
        '
        Me.txtCal20V.BackColor = System.Drawing.Color.White
        Me.txtCal20V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal20V.Location = New System.Drawing.Point(265, 54)
        Me.txtCal20V.Name = "txtCal20V"
        Me.txtCal20V.ReadOnly = True
        Me.txtCal20V.Size = New System.Drawing.Size(69, 22)
        Me.txtCal20V.TabIndex = 124
        '
        'txtCal0V
        '
        Me.txtCal0V.BackColor = System.Drawing.Color.White
        Me.txtCal0V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal0V.Location = New System.Drawing.Point(265, 26)
        Me.txtCal0V.Name = "txtCal0V"
        Me.txtCal0V.ReadOnly = True
        Me.txtCal0V.Size = New System.Drawing.Size(69, 22)
        Me.txtCal0V.TabIndex = 123
        '
        'ButtonCal_0V
        '
        Me.ButtonCal_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal_0V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0V.Location = New System.Drawing.Point(183, 26)
        Me.ButtonCal_0V.Name = "ButtonCal_0V"
        Me.ButtonCal_0V.Size = New System.Drawing.Size(78, 22)
        Me.ButtonCal_0V.TabIndex = 122
        Me.ButtonCal_0V.Text = "Cal  0V"
        Me.ButtonCal_0V.UseVisualStyleBackColor = False
        '
        'ButtonCal_20mA
        '
        Me.ButtonCal_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal_20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_20mA.Location = New System.Drawing.Point(4, 54)
        Me.ButtonCal_20mA.Name = "ButtonCal_20mA"
        Me.ButtonCal_20mA.Size = New System.Drawing.Size(78, 22)
        Me.ButtonCal_20mA.TabIndex = 121
        Me.ButtonCal_20mA.Text = "Cal 20mA"
        Me.ButtonCal_20mA.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal20mA.Location = New System.Drawing.Point(88, 54)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(69, 22)
        Me.txtCal20mA.TabIndex = 117
        '
        'txtCal0mA
        '
        Me.txtCal0mA.BackColor = System.Drawing.Color.White
        Me.txtCal0mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal0mA.Location = New System.Drawing.Point(88, 26)
        Me.txtCal0mA.Name = "txtCal0mA"
        Me.txtCal0mA.ReadOnly = True
        Me.txtCal0mA.Size = New System.Drawing.Size(69, 22)
        Me.txtCal0mA.TabIndex = 116
        '
        'ButtonCal_0mA
        '
        Me.ButtonCal_0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal_0mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0mA.Location = New System.Drawing.Point(4, 26)
        Me.ButtonCal_0mA.Name = "ButtonCal_0mA"
        Me.ButtonCal_0mA.Size = New System.Drawing.Size(78, 22)
        Me.ButtonCal_0mA.TabIndex = 110
        Me.ButtonCal_0mA.Text = "Cal  0mA"
        Me.ButtonCal_0mA.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(714, 133)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(113, 35)
        Me.ButtonFactoryReset.TabIndex = 244
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'ADC_COUNTS
        '
        Me.ADC_COUNTS.BackColor = System.Drawing.Color.Black
        Me.ADC_COUNTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADC_COUNTS.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADC_COUNTS.ForeColor = System.Drawing.Color.White
        Me.ADC_COUNTS.Location = New System.Drawing.Point(728, 8)
        Me.ADC_COUNTS.Name = "ADC_COUNTS"
        Me.ADC_COUNTS.Size = New System.Drawing.Size(90, 25)
        Me.ADC_COUNTS.TabIndex = 147
        Me.ADC_COUNTS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset4_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_4_0mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal4mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(359, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(262, 124)
        Me.Panel9.TabIndex = 243
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        '
        'txtCalSample
        '
        Me.txtCalSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(4, 85)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(75, 26)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(3, 54)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(76, 22)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20 mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset4_5mA_1
        '
        Me.ButtonPreset4_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset4_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset4_5mA_1.Location = New System.Drawing.Point(3, 26)
        Me.ButtonPreset4_5mA_1.Name = "ButtonPreset4_5mA_1"
        Me.ButtonPreset4_5mA_1.Size = New System.Drawing.Size(76, 24)
        Me.ButtonPreset4_5mA_1.TabIndex = 220
        Me.ButtonPreset4_5mA_1.Text = "SET 4 mA"
        Me.ButtonPreset4_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(174, 55)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 22)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_4_0mA_1
        '
        Me.TxtCalData_4_0mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_4_0mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TxtCalData_4_0mA_1.Location = New System.Drawing.Point(174, 28)
        Me.TxtCalData_4_0mA_1.Name = "TxtCalData_4_0mA_1"
        Me.TxtCalData_4_0mA_1.ReadOnly = True
        Me.TxtCalData_4_0mA_1.Size = New System.Drawing.Size(71, 22)
        Me.TxtCalData_4_0mA_1.TabIndex = 147
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(85, 54)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(83, 22)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "20 mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA_1
        '
        Me.ButtonCal4mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal4mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonCal4mA_1.Location = New System.Drawing.Point(85, 26)
        Me.ButtonCal4mA_1.Name = "ButtonCal4mA_1"
        Me.ButtonCal4mA_1.Size = New System.Drawing.Size(83, 24)
        Me.ButtonCal4mA_1.TabIndex = 143
        Me.ButtonCal4mA_1.Text = "4 mA CAL"
        Me.ButtonCal4mA_1.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.cmdReadCal.Location = New System.Drawing.Point(552, 133)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(77, 35)
        Me.cmdReadCal.TabIndex = 242
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(672, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 16)
        Me.Label15.TabIndex = 148
        Me.Label15.Text = "ADC"
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.ExitCal.Location = New System.Drawing.Point(630, 133)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(78, 35)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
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
        'PresetOutputcheckBox
        '
        Me.PresetOutputcheckBox.Controls.Add(Me.Signal)
        Me.PresetOutputcheckBox.Controls.Add(Me.Profile)
        Me.PresetOutputcheckBox.Controls.Add(Me.Out1)
        Me.PresetOutputcheckBox.Controls.Add(Me.Out2)
        Me.PresetOutputcheckBox.Controls.Add(Me.Functions)
        Me.PresetOutputcheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.PresetOutputcheckBox.Location = New System.Drawing.Point(7, 28)
        Me.PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        Me.PresetOutputcheckBox.SelectedIndex = 0
        Me.PresetOutputcheckBox.Size = New System.Drawing.Size(563, 462)
        Me.PresetOutputcheckBox.TabIndex = 197
        '
        'Signal
        '
        Me.Signal.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Signal.Controls.Add(Me.Panel1)
        Me.Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Signal.Location = New System.Drawing.Point(4, 25)
        Me.Signal.Name = "Signal"
        Me.Signal.Padding = New System.Windows.Forms.Padding(3)
        Me.Signal.Size = New System.Drawing.Size(555, 433)
        Me.Signal.TabIndex = 0
        Me.Signal.Text = "Signal to Process"
        '
        'Profile
        '
        Me.Profile.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Profile.Controls.Add(Me.Profile_units)
        Me.Profile.Controls.Add(Me.profile_units_label_2)
        Me.Profile.Controls.Add(Me.profile_units_label_1)
        Me.Profile.Controls.Add(Me.signal_Label_5)
        Me.Profile.Controls.Add(Me.signal_Label_4)
        Me.Profile.Controls.Add(Me.Max_PV_profile)
        Me.Profile.Controls.Add(Me.Min_PV_profile)
        Me.Profile.Controls.Add(Me.Label41)
        Me.Profile.Controls.Add(Me.Label42)
        Me.Profile.Controls.Add(Me.Label43)
        Me.Profile.Controls.Add(Me.min_signal_profile)
        Me.Profile.Controls.Add(Me.Max_signal_profile)
        Me.Profile.Controls.Add(Me.Label7)
        Me.Profile.Controls.Add(Me.DataGridProfile)
        Me.Profile.Controls.Add(Me.PanelSegments)
        Me.Profile.Location = New System.Drawing.Point(4, 25)
        Me.Profile.Name = "Profile"
        Me.Profile.Size = New System.Drawing.Size(555, 433)
        Me.Profile.TabIndex = 3
        Me.Profile.Text = "Signal to Profile"
        '
        'Profile_units
        '
        Me.Profile_units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Profile_units.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_units.Location = New System.Drawing.Point(28, 132)
        Me.Profile_units.MaxLength = 10
        Me.Profile_units.Name = "Profile_units"
        Me.Profile_units.Size = New System.Drawing.Size(171, 23)
        Me.Profile_units.TabIndex = 9
        Me.Profile_units.Text = "**********"
        Me.Profile_units.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'profile_units_label_2
        '
        Me.profile_units_label_2.AutoSize = True
        Me.profile_units_label_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.profile_units_label_2.Location = New System.Drawing.Point(205, 350)
        Me.profile_units_label_2.Name = "profile_units_label_2"
        Me.profile_units_label_2.Size = New System.Drawing.Size(53, 16)
        Me.profile_units_label_2.TabIndex = 446
        Me.profile_units_label_2.Text = "*********"
        '
        'profile_units_label_1
        '
        Me.profile_units_label_1.AutoSize = True
        Me.profile_units_label_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.profile_units_label_1.Location = New System.Drawing.Point(205, 245)
        Me.profile_units_label_1.Name = "profile_units_label_1"
        Me.profile_units_label_1.Size = New System.Drawing.Size(53, 16)
        Me.profile_units_label_1.TabIndex = 445
        Me.profile_units_label_1.Text = "*********"
        '
        'signal_Label_5
        '
        Me.signal_Label_5.AutoSize = True
        Me.signal_Label_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.signal_Label_5.Location = New System.Drawing.Point(205, 317)
        Me.signal_Label_5.Name = "signal_Label_5"
        Me.signal_Label_5.Size = New System.Drawing.Size(28, 16)
        Me.signal_Label_5.TabIndex = 444
        Me.signal_Label_5.Text = "mA"
        '
        'signal_Label_4
        '
        Me.signal_Label_4.AutoSize = True
        Me.signal_Label_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.signal_Label_4.Location = New System.Drawing.Point(205, 214)
        Me.signal_Label_4.Name = "signal_Label_4"
        Me.signal_Label_4.Size = New System.Drawing.Size(28, 16)
        Me.signal_Label_4.TabIndex = 443
        Me.signal_Label_4.Text = "mA"
        '
        'Max_PV_profile
        '
        Me.Max_PV_profile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Max_PV_profile.DecimalPlaces = 3
        Me.Max_PV_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Max_PV_profile.ForeColor = System.Drawing.Color.Black
        Me.Max_PV_profile.Location = New System.Drawing.Point(28, 346)
        Me.Max_PV_profile.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.Max_PV_profile.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.Max_PV_profile.Name = "Max_PV_profile"
        Me.Max_PV_profile.Size = New System.Drawing.Size(171, 24)
        Me.Max_PV_profile.TabIndex = 13
        Me.Max_PV_profile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Max_PV_profile.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Min_PV_profile
        '
        Me.Min_PV_profile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Min_PV_profile.DecimalPlaces = 3
        Me.Min_PV_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Min_PV_profile.ForeColor = System.Drawing.Color.Black
        Me.Min_PV_profile.Location = New System.Drawing.Point(28, 241)
        Me.Min_PV_profile.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.Min_PV_profile.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.Min_PV_profile.Name = "Min_PV_profile"
        Me.Min_PV_profile.Size = New System.Drawing.Size(171, 24)
        Me.Min_PV_profile.TabIndex = 11
        Me.Min_PV_profile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(14, 285)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(98, 16)
        Me.Label41.TabIndex = 439
        Me.Label41.Text = "High Range :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(14, 184)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 16)
        Me.Label42.TabIndex = 438
        Me.Label42.Text = "Low Range :"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label43.Location = New System.Drawing.Point(14, 109)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(185, 20)
        Me.Label43.TabIndex = 437
        Me.Label43.Text = "Profile Units :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'min_signal_profile
        '
        Me.min_signal_profile.DecimalPlaces = 3
        Me.min_signal_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.min_signal_profile.ForeColor = System.Drawing.Color.Blue
        Me.min_signal_profile.Location = New System.Drawing.Point(28, 210)
        Me.min_signal_profile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.min_signal_profile.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.min_signal_profile.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.min_signal_profile.Name = "min_signal_profile"
        Me.min_signal_profile.Size = New System.Drawing.Size(171, 24)
        Me.min_signal_profile.TabIndex = 10
        Me.min_signal_profile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.min_signal_profile.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Max_signal_profile
        '
        Me.Max_signal_profile.DecimalPlaces = 3
        Me.Max_signal_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Max_signal_profile.ForeColor = System.Drawing.Color.Blue
        Me.Max_signal_profile.Location = New System.Drawing.Point(28, 313)
        Me.Max_signal_profile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Max_signal_profile.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Max_signal_profile.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.Max_signal_profile.Name = "Max_signal_profile"
        Me.Max_signal_profile.Size = New System.Drawing.Size(171, 24)
        Me.Max_signal_profile.TabIndex = 12
        Me.Max_signal_profile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Max_signal_profile.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(17, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 20)
        Me.Label7.TabIndex = 422
        Me.Label7.Text = "Signal to Profile :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridProfile
        '
        Me.DataGridProfile.AllowUserToAddRows = False
        Me.DataGridProfile.AllowUserToDeleteRows = False
        Me.DataGridProfile.AllowUserToResizeColumns = False
        Me.DataGridProfile.AllowUserToResizeRows = False
        Me.DataGridProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridProfile.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridProfile.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridProfile.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridProfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridProfile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridProfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridProfile.Location = New System.Drawing.Point(288, 1)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.Size = New System.Drawing.Size(261, 430)
        Me.DataGridProfile.TabIndex = 416
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.Label3)
        Me.PanelSegments.Location = New System.Drawing.Point(17, 48)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(230, 39)
        Me.PanelSegments.TabIndex = 412
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.ForeColor = System.Drawing.Color.Blue
        Me.segments.Location = New System.Drawing.Point(168, 4)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(59, 25)
        Me.segments.TabIndex = 8
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(153, 16)
        Me.Label3.TabIndex = 330
        Me.Label3.Text = " Enter Number of Points :"
        '
        'Out1
        '
        Me.Out1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Out1.Controls.Add(Me.Panel2)
        Me.Out1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Out1.Location = New System.Drawing.Point(4, 25)
        Me.Out1.Name = "Out1"
        Me.Out1.Padding = New System.Windows.Forms.Padding(3)
        Me.Out1.Size = New System.Drawing.Size(555, 433)
        Me.Out1.TabIndex = 1
        Me.Out1.Text = "Output 1"
        '
        'Out2
        '
        Me.Out2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Out2.Controls.Add(Me.Panel8)
        Me.Out2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Out2.Location = New System.Drawing.Point(4, 25)
        Me.Out2.Name = "Out2"
        Me.Out2.Size = New System.Drawing.Size(555, 433)
        Me.Out2.TabIndex = 2
        Me.Out2.Text = "Output 2"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.PanelOutputRange_2)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel8.Location = New System.Drawing.Point(12, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(525, 383)
        Me.Panel8.TabIndex = 193
        '
        'PanelOutputRange_2
        '
        Me.PanelOutputRange_2.Controls.Add(Me.Label28)
        Me.PanelOutputRange_2.Controls.Add(Me.CboOut_2_source)
        Me.PanelOutputRange_2.Controls.Add(Me.Panel14)
        Me.PanelOutputRange_2.Controls.Add(Me.Panel15)
        Me.PanelOutputRange_2.Controls.Add(Me.Panel16)
        Me.PanelOutputRange_2.Location = New System.Drawing.Point(3, 29)
        Me.PanelOutputRange_2.Name = "PanelOutputRange_2"
        Me.PanelOutputRange_2.Size = New System.Drawing.Size(508, 323)
        Me.PanelOutputRange_2.TabIndex = 359
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 16)
        Me.Label28.TabIndex = 362
        Me.Label28.Text = "Signal Source :"
        '
        'CboOut_2_source
        '
        Me.CboOut_2_source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOut_2_source.FormattingEnabled = True
        Me.CboOut_2_source.Items.AddRange(New Object() {"Process ", "Profile"})
        Me.CboOut_2_source.Location = New System.Drawing.Point(232, 13)
        Me.CboOut_2_source.Name = "CboOut_2_source"
        Me.CboOut_2_source.Size = New System.Drawing.Size(215, 24)
        Me.CboOut_2_source.TabIndex = 20
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel14.Controls.Add(Me.Label29)
        Me.Panel14.Controls.Add(Me.Label30)
        Me.Panel14.Controls.Add(Me.LowRangeOut2)
        Me.Panel14.Controls.Add(Me.Label31)
        Me.Panel14.Controls.Add(Me.HighRangeOut2)
        Me.Panel14.Controls.Add(Me.output_2_units)
        Me.Panel14.Location = New System.Drawing.Point(13, 55)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(481, 85)
        Me.Panel14.TabIndex = 197
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 16)
        Me.Label29.TabIndex = 230
        Me.Label29.Text = "Manual Range :"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(20, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(181, 18)
        Me.Label30.TabIndex = 267
        Me.Label30.Text = "4mA :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LowRangeOut2
        '
        Me.LowRangeOut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LowRangeOut2.DecimalPlaces = 2
        Me.LowRangeOut2.ForeColor = System.Drawing.Color.Red
        Me.LowRangeOut2.Location = New System.Drawing.Point(20, 42)
        Me.LowRangeOut2.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.LowRangeOut2.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.LowRangeOut2.Name = "LowRangeOut2"
        Me.LowRangeOut2.Size = New System.Drawing.Size(181, 23)
        Me.LowRangeOut2.TabIndex = 21
        Me.LowRangeOut2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(219, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(181, 18)
        Me.Label31.TabIndex = 241
        Me.Label31.Text = "20mA :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HighRangeOut2
        '
        Me.HighRangeOut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighRangeOut2.DecimalPlaces = 3
        Me.HighRangeOut2.ForeColor = System.Drawing.Color.Red
        Me.HighRangeOut2.Location = New System.Drawing.Point(219, 42)
        Me.HighRangeOut2.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.HighRangeOut2.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.HighRangeOut2.Name = "HighRangeOut2"
        Me.HighRangeOut2.Size = New System.Drawing.Size(181, 23)
        Me.HighRangeOut2.TabIndex = 22
        Me.HighRangeOut2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRangeOut2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'output_2_units
        '
        Me.output_2_units.AutoSize = True
        Me.output_2_units.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.output_2_units.Location = New System.Drawing.Point(406, 44)
        Me.output_2_units.Name = "output_2_units"
        Me.output_2_units.Size = New System.Drawing.Size(28, 16)
        Me.output_2_units.TabIndex = 262
        Me.output_2_units.Text = "mA"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel15.Controls.Add(Me.cmdCal20mA_2)
        Me.Panel15.Controls.Add(Me.cmdCal4mA_2)
        Me.Panel15.Controls.Add(Me.Label34)
        Me.Panel15.Location = New System.Drawing.Point(13, 155)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(481, 72)
        Me.Panel15.TabIndex = 360
        '
        'cmdCal20mA_2
        '
        Me.cmdCal20mA_2.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA_2.Location = New System.Drawing.Point(258, 25)
        Me.cmdCal20mA_2.Name = "cmdCal20mA_2"
        Me.cmdCal20mA_2.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal20mA_2.TabIndex = 24
        Me.cmdCal20mA_2.Text = "20mA"
        Me.cmdCal20mA_2.UseVisualStyleBackColor = False
        '
        'cmdCal4mA_2
        '
        Me.cmdCal4mA_2.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA_2.Location = New System.Drawing.Point(62, 25)
        Me.cmdCal4mA_2.Name = "cmdCal4mA_2"
        Me.cmdCal4mA_2.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal4mA_2.TabIndex = 23
        Me.cmdCal4mA_2.Text = "4mA"
        Me.cmdCal4mA_2.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(2, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(118, 19)
        Me.Label34.TabIndex = 270
        Me.Label34.Text = "Active Range :"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel16.Controls.Add(Me.Label35)
        Me.Panel16.Controls.Add(Me.Label36)
        Me.Panel16.Controls.Add(Me.ErrorOutSignal_2)
        Me.Panel16.Location = New System.Drawing.Point(13, 242)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(481, 61)
        Me.Panel16.TabIndex = 274
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(2, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(102, 20)
        Me.Label35.TabIndex = 272
        Me.Label35.Text = "Error Signal :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(356, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 16)
        Me.Label36.TabIndex = 273
        Me.Label36.Text = "mA"
        '
        'ErrorOutSignal_2
        '
        Me.ErrorOutSignal_2.BackColor = System.Drawing.Color.White
        Me.ErrorOutSignal_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorOutSignal_2.DecimalPlaces = 3
        Me.ErrorOutSignal_2.ForeColor = System.Drawing.Color.Green
        Me.ErrorOutSignal_2.Location = New System.Drawing.Point(258, 19)
        Me.ErrorOutSignal_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ErrorOutSignal_2.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.ErrorOutSignal_2.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.ErrorOutSignal_2.Name = "ErrorOutSignal_2"
        Me.ErrorOutSignal_2.Size = New System.Drawing.Size(92, 23)
        Me.ErrorOutSignal_2.TabIndex = 25
        Me.ErrorOutSignal_2.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label38.Location = New System.Drawing.Point(-1, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(188, 20)
        Me.Label38.TabIndex = 257
        Me.Label38.Text = "Output 2 ( 4 to 20 ) mA :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Functions
        '
        Me.Functions.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Functions.Controls.Add(Me.Panel5)
        Me.Functions.Controls.Add(Me.Panel4)
        Me.Functions.Location = New System.Drawing.Point(4, 25)
        Me.Functions.Name = "Functions"
        Me.Functions.Size = New System.Drawing.Size(555, 433)
        Me.Functions.TabIndex = 4
        Me.Functions.Text = "Functions"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.tag_label)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(17, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(498, 35)
        Me.Panel5.TabIndex = 197
        '
        'tag_label
        '
        Me.tag_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tag_label.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_label.Location = New System.Drawing.Point(108, 5)
        Me.tag_label.MaxLength = 24
        Me.tag_label.Name = "tag_label"
        Me.tag_label.Size = New System.Drawing.Size(263, 23)
        Me.tag_label.TabIndex = 26
        Me.tag_label.Text = "******"
        Me.tag_label.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(50, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 20)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "Tag :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.CboButtons)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Location = New System.Drawing.Point(17, 49)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(498, 35)
        Me.Panel4.TabIndex = 198
        '
        'CboButtons
        '
        Me.CboButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CboButtons.FormattingEnabled = True
        Me.CboButtons.Items.AddRange(New Object() {"Active Range @ 4mA and 20mA", "Off"})
        Me.CboButtons.Location = New System.Drawing.Point(108, 6)
        Me.CboButtons.Name = "CboButtons"
        Me.CboButtons.Size = New System.Drawing.Size(262, 24)
        Me.CboButtons.TabIndex = 27
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(22, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 238
        Me.Label17.Text = "Buttons :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VALNOTRA1400VI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(845, 671)
        Me.Controls.Add(Me.PresetOutputcheckBox)
        Me.Controls.Add(Me.Panelcal)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1400VI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1400VI - Smart voltage/current Transmitter"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PresetValue.ResumeLayout(False)
        Me.PresetValue.PerformLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSignalSet.ResumeLayout(False)
        Me.PanelSignalSet.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.PanelOutputRange_1.ResumeLayout(False)
        Me.Paneloutput.ResumeLayout(False)
        Me.Paneloutput.PerformLayout()
        CType(Me.LowRangeOut1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighRangeOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelactive_range_1.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.ErrorOutSignal_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelcal.ResumeLayout(False)
        Me.Panelcal.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PresetOutputcheckBox.ResumeLayout(False)
        Me.Signal.ResumeLayout(False)
        Me.Profile.ResumeLayout(False)
        Me.Profile.PerformLayout()
        CType(Me.Max_PV_profile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min_PV_profile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.min_signal_profile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Max_signal_profile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Out1.ResumeLayout(False)
        Me.Out2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.PanelOutputRange_2.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.LowRangeOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighRangeOut2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.ErrorOutSignal_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Functions.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
