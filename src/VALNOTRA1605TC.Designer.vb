Partial Class VALNOTRA1605TC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1605TC))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ConnectionWizardButton = New System.Windows.Forms.Button()
        Me.PanelPresetSensor = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Presetsensor_F = New System.Windows.Forms.NumericUpDown()
        Me.PresetSensor = New System.Windows.Forms.NumericUpDown()
        Me.PresetTemperature = New System.Windows.Forms.CheckBox()
        Me.PanelSensor = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.title = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.cboTC = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblsensoroffset = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.SensorOffset_degF = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tag_label = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ColdJunction = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.percent_out = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ElectricalSiganl = New System.Windows.Forms.Label()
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
        Me.PanelOutputRange = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LowRange = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.HighRange_degF = New System.Windows.Forms.NumericUpDown()
        Me.HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LowRange_degF = New System.Windows.Forms.NumericUpDown()
        Me.lblUnits3 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Labelerrorout = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ErrorOutSignal = New System.Windows.Forms.NumericUpDown()
        Me.Panel_Loop_Preset = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PresetOutputValue = New System.Windows.Forms.NumericUpDown()
        Me.PresetOutputcheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panelcal = New System.Windows.Forms.Panel()
        Me.TrimmedmA = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.FinalCalBox = New System.Windows.Forms.TextBox()
        Me.txtcalStage = New System.Windows.Forms.TextBox()
        Me.FirstLineCalBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCal300R = New System.Windows.Forms.TextBox()
        Me.txtCal100R = New System.Windows.Forms.TextBox()
        Me.ButtonCalmV = New System.Windows.Forms.Button()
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CboButtons = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelPresetSensor.SuspendLayout()
        CType(Me.Presetsensor_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetSensor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensor.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelOutputRange.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighRange_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRange_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Loop_Preset.SuspendLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelcal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.ConnectionWizardButton)
        Me.Panel1.Controls.Add(Me.PanelPresetSensor)
        Me.Panel1.Controls.Add(Me.PresetTemperature)
        Me.Panel1.Controls.Add(Me.PanelSensor)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 289)
        Me.Panel1.TabIndex = 182
        '
        'ConnectionWizardButton
        '
        Me.ConnectionWizardButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionWizardButton.Location = New System.Drawing.Point(68, 5)
        Me.ConnectionWizardButton.Name = "ConnectionWizardButton"
        Me.ConnectionWizardButton.Size = New System.Drawing.Size(120, 22)
        Me.ConnectionWizardButton.TabIndex = 240
        Me.ConnectionWizardButton.Text = "Connection Diagram"
        Me.ConnectionWizardButton.UseVisualStyleBackColor = True
        '
        'PanelPresetSensor
        '
        Me.PanelPresetSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.PanelPresetSensor.Controls.Add(Me.Label21)
        Me.PanelPresetSensor.Controls.Add(Me.Label23)
        Me.PanelPresetSensor.Controls.Add(Me.Presetsensor_F)
        Me.PanelPresetSensor.Controls.Add(Me.PresetSensor)
        Me.PanelPresetSensor.Location = New System.Drawing.Point(3, 221)
        Me.PanelPresetSensor.Name = "PanelPresetSensor"
        Me.PanelPresetSensor.Size = New System.Drawing.Size(305, 29)
        Me.PanelPresetSensor.TabIndex = 360
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(267, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 16)
        Me.Label21.TabIndex = 242
        Me.Label21.Text = "°F"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(147, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 16)
        Me.Label23.TabIndex = 241
        Me.Label23.Text = "°C"
        '
        'Presetsensor_F
        '
        Me.Presetsensor_F.BackColor = System.Drawing.Color.Azure
        Me.Presetsensor_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Presetsensor_F.DecimalPlaces = 2
        Me.Presetsensor_F.Location = New System.Drawing.Point(181, 4)
        Me.Presetsensor_F.Maximum = New Decimal(New Integer() {5432, 0, 0, 0})
        Me.Presetsensor_F.Minimum = New Decimal(New Integer() {454, 0, 0, -2147483648})
        Me.Presetsensor_F.Name = "Presetsensor_F"
        Me.Presetsensor_F.Size = New System.Drawing.Size(76, 22)
        Me.Presetsensor_F.TabIndex = 240
        Me.Presetsensor_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PresetSensor
        '
        Me.PresetSensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetSensor.DecimalPlaces = 2
        Me.PresetSensor.Location = New System.Drawing.Point(65, 3)
        Me.PresetSensor.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.PresetSensor.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.PresetSensor.Name = "PresetSensor"
        Me.PresetSensor.Size = New System.Drawing.Size(76, 22)
        Me.PresetSensor.TabIndex = 239
        Me.PresetSensor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PresetTemperature
        '
        Me.PresetTemperature.AutoSize = True
        Me.PresetTemperature.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetTemperature.Location = New System.Drawing.Point(3, 200)
        Me.PresetTemperature.Name = "PresetTemperature"
        Me.PresetTemperature.Size = New System.Drawing.Size(158, 20)
        Me.PresetTemperature.TabIndex = 359
        Me.PresetTemperature.Text = "Preset Temperature"
        Me.PresetTemperature.UseVisualStyleBackColor = True
        '
        'PanelSensor
        '
        Me.PanelSensor.Controls.Add(Me.Panel16)
        Me.PanelSensor.Controls.Add(Me.Panel14)
        Me.PanelSensor.Controls.Add(Me.Panel8)
        Me.PanelSensor.Location = New System.Drawing.Point(3, 29)
        Me.PanelSensor.Name = "PanelSensor"
        Me.PanelSensor.Size = New System.Drawing.Size(305, 165)
        Me.PanelSensor.TabIndex = 239
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel16.Controls.Add(Me.title)
        Me.Panel16.Controls.Add(Me.Label8)
        Me.Panel16.Location = New System.Drawing.Point(2, 6)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(303, 53)
        Me.Panel16.TabIndex = 242
        '
        'title
        '
        Me.title.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.title.Location = New System.Drawing.Point(7, 23)
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        Me.title.Size = New System.Drawing.Size(277, 22)
        Me.title.TabIndex = 219
        Me.title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Full Working Range:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel14.Controls.Add(Me.cboTC)
        Me.Panel14.Controls.Add(Me.Label3)
        Me.Panel14.Location = New System.Drawing.Point(0, 78)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(304, 27)
        Me.Panel14.TabIndex = 240
        '
        'cboTC
        '
        Me.cboTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTC.FormattingEnabled = True
        Me.cboTC.Items.AddRange(New Object() {"TC Type_K", "TC Type_J", "TC Type_N", "TC Type_E", "TC Type_T", "TC Type_R", "TC Type_S", "TC Type_L", "TC Type_U", "TC Type_B", "TC Type_C", "TC Type_D", "TC Type_G"})
        Me.cboTC.Location = New System.Drawing.Point(82, 2)
        Me.cboTC.Name = "cboTC"
        Me.cboTC.Size = New System.Drawing.Size(204, 24)
        Me.cboTC.TabIndex = 224
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 16)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Sensor:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel8.Controls.Add(Me.lblsensoroffset)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.SensorOffset)
        Me.Panel8.Controls.Add(Me.SensorOffset_degF)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Location = New System.Drawing.Point(0, 116)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(300, 28)
        Me.Panel8.TabIndex = 239
        '
        'lblsensoroffset
        '
        Me.lblsensoroffset.AutoSize = True
        Me.lblsensoroffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensoroffset.Location = New System.Drawing.Point(11, 5)
        Me.lblsensoroffset.Name = "lblsensoroffset"
        Me.lblsensoroffset.Size = New System.Drawing.Size(45, 16)
        Me.lblsensoroffset.TabIndex = 234
        Me.lblsensoroffset.Text = "Offset:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(267, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 16)
        Me.Label7.TabIndex = 238
        Me.Label7.Text = "°F"
        '
        'SensorOffset
        '
        Me.SensorOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Location = New System.Drawing.Point(65, 3)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(76, 22)
        Me.SensorOffset.TabIndex = 235
        Me.SensorOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SensorOffset_degF
        '
        Me.SensorOffset_degF.BackColor = System.Drawing.Color.Azure
        Me.SensorOffset_degF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset_degF.DecimalPlaces = 2
        Me.SensorOffset_degF.Location = New System.Drawing.Point(181, 3)
        Me.SensorOffset_degF.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.SensorOffset_degF.Minimum = New Decimal(New Integer() {18, 0, 0, -2147483648})
        Me.SensorOffset_degF.Name = "SensorOffset_degF"
        Me.SensorOffset_degF.Size = New System.Drawing.Size(76, 22)
        Me.SensorOffset_degF.TabIndex = 236
        Me.SensorOffset_degF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(147, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 16)
        Me.Label6.TabIndex = 237
        Me.Label6.Text = "°C"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-1, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "Sensor:"
        '
        'tag_label
        '
        Me.tag_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tag_label.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_label.Location = New System.Drawing.Point(57, 3)
        Me.tag_label.MaxLength = 24
        Me.tag_label.Name = "tag_label"
        Me.tag_label.Size = New System.Drawing.Size(252, 23)
        Me.tag_label.TabIndex = 0
        Me.tag_label.Text = "******"
        Me.tag_label.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 20)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "Tag:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.ColdJunction)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.percent_out)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSiganl)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!)
        Me.Panel3.Location = New System.Drawing.Point(644, 29)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(207, 324)
        Me.Panel3.TabIndex = 185
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(15, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 16)
        Me.Label26.TabIndex = 162
        Me.Label26.Text = "Cold Junction:"
        '
        'ColdJunction
        '
        Me.ColdJunction.BackColor = System.Drawing.Color.Black
        Me.ColdJunction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColdJunction.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColdJunction.ForeColor = System.Drawing.Color.White
        Me.ColdJunction.Location = New System.Drawing.Point(18, 128)
        Me.ColdJunction.Name = "ColdJunction"
        Me.ColdJunction.Size = New System.Drawing.Size(174, 25)
        Me.ColdJunction.TabIndex = 161
        Me.ColdJunction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!)
        Me.Label19.Location = New System.Drawing.Point(2, 243)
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
        Me.percent_out.Location = New System.Drawing.Point(18, 174)
        Me.percent_out.Name = "percent_out"
        Me.percent_out.Size = New System.Drawing.Size(174, 25)
        Me.percent_out.TabIndex = 159
        Me.percent_out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 157)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 16)
        Me.Label12.TabIndex = 158
        Me.Label12.Text = "% Output:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "Output Signal:"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.White
        Me.mAOUT.Location = New System.Drawing.Point(18, 217)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(174, 25)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.White
        Me.ProcessData.Location = New System.Drawing.Point(17, 86)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(175, 25)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process:"
        '
        'ElectricalSiganl
        '
        Me.ElectricalSiganl.BackColor = System.Drawing.Color.Black
        Me.ElectricalSiganl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSiganl.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSiganl.ForeColor = System.Drawing.Color.White
        Me.ElectricalSiganl.Location = New System.Drawing.Point(17, 42)
        Me.ElectricalSiganl.Name = "ElectricalSiganl"
        Me.ElectricalSiganl.Size = New System.Drawing.Size(175, 25)
        Me.ElectricalSiganl.TabIndex = 146
        Me.ElectricalSiganl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(14, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(114, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Sensor  Signal:"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 28)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Data:"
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
        Me.PanelMonitor.Location = New System.Drawing.Point(644, 304)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(207, 48)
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
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(169, 21)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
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
        Me.ButtonHalt.Image = My.Resources.Resources._stop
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
        Me.ToolStrip1.Size = New System.Drawing.Size(859, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ReadLiveData.Image = My.Resources.Resources.teacherreading
        Me.ReadLiveData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadLiveData.Name = "ReadLiveData"
        Me.ReadLiveData.Size = New System.Drawing.Size(23, 22)
        Me.ReadLiveData.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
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
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.floppy1
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ToolTipText = "Save & Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(55, 20)
        Me.ToolStripButtonFileSave.Text = "Save"
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configuration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripButtonFileLoad.Text = "Open"
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file into the" & _
            " editor."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configuration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved configuration."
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
        Me.ToolStripButtonScan.Image = My.Resources.Resources.record8
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an adjustable r" & _
            "ate."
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
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync."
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
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 22)
        Me.Help.Text = "? HELP"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains the" & _
            " instructions." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        Me.Calibration.Visible = False
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PanelOutputRange)
        Me.Panel2.Controls.Add(Me.Panel_Loop_Preset)
        Me.Panel2.Controls.Add(Me.PresetOutputcheckBox)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(325, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(316, 291)
        Me.Panel2.TabIndex = 192
        '
        'PanelOutputRange
        '
        Me.PanelOutputRange.Controls.Add(Me.Panel12)
        Me.PanelOutputRange.Controls.Add(Me.Panel11)
        Me.PanelOutputRange.Controls.Add(Me.Panel10)
        Me.PanelOutputRange.Location = New System.Drawing.Point(3, 29)
        Me.PanelOutputRange.Name = "PanelOutputRange"
        Me.PanelOutputRange.Size = New System.Drawing.Size(312, 190)
        Me.PanelOutputRange.TabIndex = 359
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel12.Controls.Add(Me.lblSetpointA)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Controls.Add(Me.LowRange)
        Me.Panel12.Controls.Add(Me.lblHighBandA)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.HighRange_degF)
        Me.Panel12.Controls.Add(Me.HighRange)
        Me.Panel12.Controls.Add(Me.LowRange_degF)
        Me.Panel12.Controls.Add(Me.lblUnits3)
        Me.Panel12.Location = New System.Drawing.Point(4, 6)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(303, 99)
        Me.Panel12.TabIndex = 197
        '
        'lblSetpointA
        '
        Me.lblSetpointA.BackColor = System.Drawing.Color.Transparent
        Me.lblSetpointA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(3, 2)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(119, 16)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "Manual Range:"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "4mA:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LowRange
        '
        Me.LowRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LowRange.DecimalPlaces = 2
        Me.LowRange.Location = New System.Drawing.Point(35, 43)
        Me.LowRange.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.LowRange.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowRange.Name = "LowRange"
        Me.LowRange.Size = New System.Drawing.Size(100, 23)
        Me.LowRange.TabIndex = 245
        Me.LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(153, 23)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(99, 18)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "20mA:"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(255, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 16)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "°F"
        '
        'HighRange_degF
        '
        Me.HighRange_degF.BackColor = System.Drawing.Color.Azure
        Me.HighRange_degF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighRange_degF.DecimalPlaces = 2
        Me.HighRange_degF.ForeColor = System.Drawing.Color.Black
        Me.HighRange_degF.Location = New System.Drawing.Point(152, 72)
        Me.HighRange_degF.Maximum = New Decimal(New Integer() {18032, 0, 0, 0})
        Me.HighRange_degF.Minimum = New Decimal(New Integer() {454, 0, 0, -2147483648})
        Me.HighRange_degF.Name = "HighRange_degF"
        Me.HighRange_degF.Size = New System.Drawing.Size(100, 23)
        Me.HighRange_degF.TabIndex = 264
        Me.HighRange_degF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighRange
        '
        Me.HighRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighRange.DecimalPlaces = 2
        Me.HighRange.Location = New System.Drawing.Point(152, 43)
        Me.HighRange.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.HighRange.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighRange.Name = "HighRange"
        Me.HighRange.Size = New System.Drawing.Size(100, 23)
        Me.HighRange.TabIndex = 251
        Me.HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRange.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'LowRange_degF
        '
        Me.LowRange_degF.BackColor = System.Drawing.Color.Azure
        Me.LowRange_degF.DecimalPlaces = 2
        Me.LowRange_degF.ForeColor = System.Drawing.Color.Black
        Me.LowRange_degF.Location = New System.Drawing.Point(35, 72)
        Me.LowRange_degF.Maximum = New Decimal(New Integer() {18032, 0, 0, 0})
        Me.LowRange_degF.Minimum = New Decimal(New Integer() {454, 0, 0, -2147483648})
        Me.LowRange_degF.Name = "LowRange_degF"
        Me.LowRange_degF.Size = New System.Drawing.Size(100, 23)
        Me.LowRange_degF.TabIndex = 263
        Me.LowRange_degF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUnits3
        '
        Me.lblUnits3.AutoSize = True
        Me.lblUnits3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits3.Location = New System.Drawing.Point(255, 45)
        Me.lblUnits3.Name = "lblUnits3"
        Me.lblUnits3.Size = New System.Drawing.Size(24, 16)
        Me.lblUnits3.TabIndex = 262
        Me.lblUnits3.Text = "°C"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel11.Controls.Add(Me.cmdCal20mA)
        Me.Panel11.Controls.Add(Me.cmdCal4mA)
        Me.Panel11.Controls.Add(Me.labelLiveCal)
        Me.Panel11.Location = New System.Drawing.Point(3, 116)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(304, 28)
        Me.Panel11.TabIndex = 360
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA.Location = New System.Drawing.Point(209, 2)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal20mA.TabIndex = 269
        Me.cmdCal20mA.Text = "20mA"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA.Location = New System.Drawing.Point(111, 2)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(92, 23)
        Me.cmdCal4mA.TabIndex = 268
        Me.cmdCal4mA.Text = "4mA"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLiveCal.Location = New System.Drawing.Point(4, 5)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(101, 19)
        Me.labelLiveCal.TabIndex = 270
        Me.labelLiveCal.Text = "Active Range:"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Labelerrorout)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.ErrorOutSignal)
        Me.Panel10.Location = New System.Drawing.Point(4, 152)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(303, 34)
        Me.Panel10.TabIndex = 274
        '
        'Labelerrorout
        '
        Me.Labelerrorout.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelerrorout.Location = New System.Drawing.Point(3, 7)
        Me.Labelerrorout.Name = "Labelerrorout"
        Me.Labelerrorout.Size = New System.Drawing.Size(102, 20)
        Me.Labelerrorout.TabIndex = 272
        Me.Labelerrorout.Text = "Error Signal:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(266, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 16)
        Me.Label14.TabIndex = 273
        Me.Label14.Text = "mA"
        '
        'ErrorOutSignal
        '
        Me.ErrorOutSignal.BackColor = System.Drawing.Color.White
        Me.ErrorOutSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorOutSignal.DecimalPlaces = 3
        Me.ErrorOutSignal.Location = New System.Drawing.Point(158, 5)
        Me.ErrorOutSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ErrorOutSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.ErrorOutSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.ErrorOutSignal.Name = "ErrorOutSignal"
        Me.ErrorOutSignal.Size = New System.Drawing.Size(100, 23)
        Me.ErrorOutSignal.TabIndex = 271
        Me.ErrorOutSignal.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        '
        'Panel_Loop_Preset
        '
        Me.Panel_Loop_Preset.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel_Loop_Preset.Controls.Add(Me.Label18)
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputValue)
        Me.Panel_Loop_Preset.Location = New System.Drawing.Point(175, 221)
        Me.Panel_Loop_Preset.Name = "Panel_Loop_Preset"
        Me.Panel_Loop_Preset.Size = New System.Drawing.Size(133, 29)
        Me.Panel_Loop_Preset.TabIndex = 357
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(98, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 16)
        Me.Label18.TabIndex = 336
        Me.Label18.Text = "mA"
        '
        'PresetOutputValue
        '
        Me.PresetOutputValue.BackColor = System.Drawing.Color.White
        Me.PresetOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetOutputValue.DecimalPlaces = 3
        Me.PresetOutputValue.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputValue.ForeColor = System.Drawing.Color.Black
        Me.PresetOutputValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetOutputValue.Location = New System.Drawing.Point(7, 3)
        Me.PresetOutputValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PresetOutputValue.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.PresetOutputValue.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.PresetOutputValue.Name = "PresetOutputValue"
        Me.PresetOutputValue.Size = New System.Drawing.Size(85, 23)
        Me.PresetOutputValue.TabIndex = 334
        Me.PresetOutputValue.Value = New Decimal(New Integer() {120, 0, 0, 65536})
        '
        'PresetOutputcheckBox
        '
        Me.PresetOutputcheckBox.AutoSize = True
        Me.PresetOutputcheckBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputcheckBox.Location = New System.Drawing.Point(10, 225)
        Me.PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        Me.PresetOutputcheckBox.Size = New System.Drawing.Size(159, 20)
        Me.PresetOutputcheckBox.TabIndex = 335
        Me.PresetOutputcheckBox.Text = "Preset Loop Current"
        Me.PresetOutputcheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(-1, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 20)
        Me.Label1.TabIndex = 257
        Me.Label1.Text = "Output ( 4 to 20 ) mA:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panelcal
        '
        Me.Panelcal.Controls.Add(Me.TrimmedmA)
        Me.Panelcal.Controls.Add(Me.Label16)
        Me.Panelcal.Controls.Add(Me.Panel6)
        Me.Panelcal.Controls.Add(Me.Panel7)
        Me.Panelcal.Controls.Add(Me.ButtonFactoryReset)
        Me.Panelcal.Controls.Add(Me.ADC_COUNTS)
        Me.Panelcal.Controls.Add(Me.Panel9)
        Me.Panelcal.Controls.Add(Me.cmdReadCal)
        Me.Panelcal.Controls.Add(Me.Label15)
        Me.Panelcal.Controls.Add(Me.ExitCal)
        Me.Panelcal.Location = New System.Drawing.Point(6, 358)
        Me.Panelcal.Name = "Panelcal"
        Me.Panelcal.Size = New System.Drawing.Size(845, 142)
        Me.Panelcal.TabIndex = 194
        '
        'TrimmedmA
        '
        Me.TrimmedmA.BackColor = System.Drawing.Color.Black
        Me.TrimmedmA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrimmedmA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimmedmA.ForeColor = System.Drawing.Color.White
        Me.TrimmedmA.Location = New System.Drawing.Point(603, 67)
        Me.TrimmedmA.Name = "TrimmedmA"
        Me.TrimmedmA.Size = New System.Drawing.Size(156, 25)
        Me.TrimmedmA.TabIndex = 248
        Me.TrimmedmA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(604, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 16)
        Me.Label16.TabIndex = 247
        Me.Label16.Text = "Trimmed mA"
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
        Me.Panel6.Location = New System.Drawing.Point(5, 98)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(592, 38)
        Me.Panel6.TabIndex = 246
        '
        'FinalCalBox
        '
        Me.FinalCalBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FinalCalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinalCalBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.FinalCalBox.Location = New System.Drawing.Point(373, 9)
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
        Me.txtcalStage.Location = New System.Drawing.Point(104, 8)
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
        Me.FirstLineCalBox.Location = New System.Drawing.Point(172, 8)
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
        Me.Label24.Location = New System.Drawing.Point(18, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 16)
        Me.Label24.TabIndex = 224
        Me.Label24.Text = " Cal Stage"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txtCal300R)
        Me.Panel7.Controls.Add(Me.txtCal100R)
        Me.Panel7.Controls.Add(Me.ButtonCalmV)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(6, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(218, 89)
        Me.Panel7.TabIndex = 245
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(4, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 23)
        Me.Button1.TabIndex = 121
        Me.Button1.Text = "Self Cal  50mV"
        Me.Button1.UseVisualStyleBackColor = False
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
        'txtCal300R
        '
        Me.txtCal300R.BackColor = System.Drawing.Color.White
        Me.txtCal300R.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal300R.Location = New System.Drawing.Point(117, 56)
        Me.txtCal300R.Name = "txtCal300R"
        Me.txtCal300R.ReadOnly = True
        Me.txtCal300R.Size = New System.Drawing.Size(96, 22)
        Me.txtCal300R.TabIndex = 117
        '
        'txtCal100R
        '
        Me.txtCal100R.BackColor = System.Drawing.Color.White
        Me.txtCal100R.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal100R.Location = New System.Drawing.Point(117, 26)
        Me.txtCal100R.Name = "txtCal100R"
        Me.txtCal100R.ReadOnly = True
        Me.txtCal100R.Size = New System.Drawing.Size(96, 22)
        Me.txtCal100R.TabIndex = 116
        '
        'ButtonCalmV
        '
        Me.ButtonCalmV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalmV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalmV.Location = New System.Drawing.Point(4, 26)
        Me.ButtonCalmV.Name = "ButtonCalmV"
        Me.ButtonCalmV.Size = New System.Drawing.Size(107, 23)
        Me.ButtonCalmV.TabIndex = 110
        Me.ButtonCalmV.Text = "Self Cal  0mV"
        Me.ButtonCalmV.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(762, 45)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(78, 51)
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
        Me.ADC_COUNTS.Location = New System.Drawing.Point(603, 25)
        Me.ADC_COUNTS.Name = "ADC_COUNTS"
        Me.ADC_COUNTS.Size = New System.Drawing.Size(156, 25)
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
        Me.Panel9.Location = New System.Drawing.Point(230, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(367, 89)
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
        Me.txtCalSample.Location = New System.Drawing.Point(105, 37)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(75, 26)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(3, 56)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(96, 23)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20 mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset4_5mA_1
        '
        Me.ButtonPreset4_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset4_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset4_5mA_1.Location = New System.Drawing.Point(3, 27)
        Me.ButtonPreset4_5mA_1.Name = "ButtonPreset4_5mA_1"
        Me.ButtonPreset4_5mA_1.Size = New System.Drawing.Size(96, 23)
        Me.ButtonPreset4_5mA_1.TabIndex = 220
        Me.ButtonPreset4_5mA_1.Text = "SET 4 mA"
        Me.ButtonPreset4_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(283, 52)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 22)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_4_0mA_1
        '
        Me.TxtCalData_4_0mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_4_0mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TxtCalData_4_0mA_1.Location = New System.Drawing.Point(283, 24)
        Me.TxtCalData_4_0mA_1.Name = "TxtCalData_4_0mA_1"
        Me.TxtCalData_4_0mA_1.ReadOnly = True
        Me.TxtCalData_4_0mA_1.Size = New System.Drawing.Size(71, 22)
        Me.TxtCalData_4_0mA_1.TabIndex = 147
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(186, 52)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(91, 23)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "20 mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA_1
        '
        Me.ButtonCal4mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal4mA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ButtonCal4mA_1.Location = New System.Drawing.Point(185, 24)
        Me.ButtonCal4mA_1.Name = "ButtonCal4mA_1"
        Me.ButtonCal4mA_1.Size = New System.Drawing.Size(92, 23)
        Me.ButtonCal4mA_1.TabIndex = 143
        Me.ButtonCal4mA_1.Text = "4 mA CAL"
        Me.ButtonCal4mA_1.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.cmdReadCal.Location = New System.Drawing.Point(762, 8)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(78, 33)
        Me.cmdReadCal.TabIndex = 242
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(601, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 148
        Me.Label15.Text = "ADC Counts"
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!)
        Me.ExitCal.Location = New System.Drawing.Point(762, 98)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(78, 38)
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
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.tag_label)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(325, 322)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(316, 30)
        Me.Panel5.TabIndex = 195
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.CboButtons)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Location = New System.Drawing.Point(6, 322)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(316, 30)
        Me.Panel4.TabIndex = 196
        '
        'CboButtons
        '
        Me.CboButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CboButtons.FormattingEnabled = True
        Me.CboButtons.Items.AddRange(New Object() {"Active Range @ 4mA and 20mA", "Off"})
        Me.CboButtons.Location = New System.Drawing.Point(85, 2)
        Me.CboButtons.Name = "CboButtons"
        Me.CboButtons.Size = New System.Drawing.Size(219, 24)
        Me.CboButtons.TabIndex = 239
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(14, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 20)
        Me.Label17.TabIndex = 238
        Me.Label17.Text = "Buttons:"
        '
        'VALNOTRA1605TC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(859, 506)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panelcal)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1605TC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1605TC - Smart Temperature Transmitter"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPresetSensor.ResumeLayout(False)
        Me.PanelPresetSensor.PerformLayout()
        CType(Me.Presetsensor_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetSensor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensor.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset_degF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelOutputRange.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighRange_degF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRange_degF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Loop_Preset.ResumeLayout(False)
        Me.Panel_Loop_Preset.PerformLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelcal.ResumeLayout(False)
        Me.Panelcal.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
