Partial Class VALNOTRA1750
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1750))
        Me.DataSet1 = New System.Data.DataSet
        Me.txtTagNumber2 = New System.Windows.Forms.TextBox
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblLoadCompCH1 = New System.Windows.Forms.Label
        Me.ValueLoadComCH1 = New System.Windows.Forms.NumericUpDown
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblInfo_Output_1_range = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblLoadCompCH2 = New System.Windows.Forms.Label
        Me.ValueLoadComCH2 = New System.Windows.Forms.NumericUpDown
        Me.RadButtOut2V = New System.Windows.Forms.RadioButton
        Me.RadButtOut2mA = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.UpDownOut2High = New System.Windows.Forms.NumericUpDown
        Me.UpDownOut2Low = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblIn1Signal = New System.Windows.Forms.Label
        Me.lblOut1Signal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblIn2Signal = New System.Windows.Forms.Label
        Me.lblOut2Signal = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel
        Me.Calibration = New System.Windows.Forms.ToolStripButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.RadioButtonSplitter = New System.Windows.Forms.RadioButton
        Me.RadioButtonDualChannel = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.RadButtIn2mA = New System.Windows.Forms.RadioButton
        Me.RadButtIn2Volts = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.UpDownIn2High = New System.Windows.Forms.NumericUpDown
        Me.UpDownIn2Low = New System.Windows.Forms.NumericUpDown
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.RadButtIn1Volts = New System.Windows.Forms.RadioButton
        Me.RadButtIn1mA = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.UpDownIn1High = New System.Windows.Forms.NumericUpDown
        Me.UpDownIn1Low = New System.Windows.Forms.NumericUpDown
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.PanelMonitor = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.ScanRate = New System.Windows.Forms.NumericUpDown
        Me.lblMonitor = New System.Windows.Forms.Label
        Me.ButtonScreen = New System.Windows.Forms.Button
        Me.ButtonHalt = New System.Windows.Forms.Button
        Me.PanelSampleRate = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.CboResolution1 = New System.Windows.Forms.ComboBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txt0VCal_1 = New System.Windows.Forms.TextBox
        Me.ButtonCal0VIn_1 = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.txt30VCal_1 = New System.Windows.Forms.TextBox
        Me.txt10VCal_1 = New System.Windows.Forms.TextBox
        Me.txt30mACal_1 = New System.Windows.Forms.TextBox
        Me.txt20mACal_1 = New System.Windows.Forms.TextBox
        Me.ButtonCal50VIn_1 = New System.Windows.Forms.Button
        Me.ButtonCal10VIn_1 = New System.Windows.Forms.Button
        Me.ButtonCal50mAIn_1 = New System.Windows.Forms.Button
        Me.ButtonCal20mAIn_1 = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txt0VCal_2 = New System.Windows.Forms.TextBox
        Me.ButtonCal0VIn_2 = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.txt30VCalData_2 = New System.Windows.Forms.TextBox
        Me.txt10VCalData_2 = New System.Windows.Forms.TextBox
        Me.txt30mACalData_2 = New System.Windows.Forms.TextBox
        Me.txt20mACalData_2 = New System.Windows.Forms.TextBox
        Me.ButtonCal50VIn_2 = New System.Windows.Forms.Button
        Me.ButtonCal10VIn_2 = New System.Windows.Forms.Button
        Me.ButtonCal50mAIn_2 = New System.Windows.Forms.Button
        Me.ButtonCal20mAIn_2 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TxtCalData_10mA_1 = New System.Windows.Forms.TextBox
        Me.ButtonCal10mA_1 = New System.Windows.Forms.Button
        Me.ButtonPreset10mAOut = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox
        Me.TxtCalData_10_0V_1 = New System.Windows.Forms.TextBox
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox
        Me.ButtonCal10_0V_1 = New System.Windows.Forms.Button
        Me.ButtonPreset10_0VOut = New System.Windows.Forms.Button
        Me.ButtonCal20mA_1 = New System.Windows.Forms.Button
        Me.ButtonPreset20mAOut = New System.Windows.Forms.Button
        Me.ButtonCal0_5mA_1 = New System.Windows.Forms.Button
        Me.ButtonPreset0_5mAOut = New System.Windows.Forms.Button
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.ButtonPreset10mAOut2 = New System.Windows.Forms.Button
        Me.ButtonCal10mA_2 = New System.Windows.Forms.Button
        Me.TxtCalData10mA_2 = New System.Windows.Forms.TextBox
        Me.ButtonPressSet10VoutCH2 = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.ButtonPresSet20mAOutCh2 = New System.Windows.Forms.Button
        Me.txtCalSample_2 = New System.Windows.Forms.TextBox
        Me.ButtonPress0_5mAOutCH2 = New System.Windows.Forms.Button
        Me.TxtCalData_10_0V_2 = New System.Windows.Forms.TextBox
        Me.TxtCalData_19_5mA_2 = New System.Windows.Forms.TextBox
        Me.TxtCalData_0_5mA_2 = New System.Windows.Forms.TextBox
        Me.ButtonCal10_0V_2 = New System.Windows.Forms.Button
        Me.ButtonCal20mA_2 = New System.Windows.Forms.Button
        Me.ButtonCal0_5mA_2 = New System.Windows.Forms.Button
        Me.ButtonCalVoltageIn = New System.Windows.Forms.Button
        Me.ButtonCalCurrentIn = New System.Windows.Forms.Button
        Me.cmdReadCal = New System.Windows.Forms.Button
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.PanelCalibration = New System.Windows.Forms.Panel
        Me.ModelCode = New System.Windows.Forms.Panel
        Me.SoftwareVersion = New System.Windows.Forms.Label
        Me.ReadInfo = New System.Windows.Forms.Button
        Me.SetCalDate = New System.Windows.Forms.Button
        Me.SetSerialNumber = New System.Windows.Forms.Button
        Me.lblCalDate = New System.Windows.Forms.Label
        Me.lblSoftwareNumber = New System.Windows.Forms.Label
        Me.lblModelName = New System.Windows.Forms.Label
        Me.lblModelCode = New System.Windows.Forms.Label
        Me.HardwareVersion = New System.Windows.Forms.Label
        Me.SerialNumberVar = New System.Windows.Forms.NumericUpDown
        Me.SerialNumber = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LoadCalFromHex = New System.Windows.Forms.Button
        Me.saveCalToHex = New System.Windows.Forms.Button
        Me.ExitCal = New System.Windows.Forms.Button
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.lblInfo_Output_2_range = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.UpDownIn2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownIn2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.UpDownIn1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownIn1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSampleRate.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.PanelCalibration.SuspendLayout()
        Me.ModelCode.SuspendLayout()
        CType(Me.SerialNumberVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber2
        '
        Me.txtTagNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber2.Location = New System.Drawing.Point(64, 94)
        Me.txtTagNumber2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber2.MaxLength = 20
        Me.txtTagNumber2.Name = "txtTagNumber2"
        Me.txtTagNumber2.Size = New System.Drawing.Size(373, 22)
        Me.txtTagNumber2.TabIndex = 161
        Me.txtTagNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(64, 94)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.MaxLength = 20
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(373, 22)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblLoadCompCH1)
        Me.Panel1.Controls.Add(Me.ValueLoadComCH1)
        Me.Panel1.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel1.Controls.Add(Me.RadButtOut1mA)
        Me.Panel1.Controls.Add(Me.txtTagNumber1)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.UpDownOut1High)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.upDownOut1Low)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(312, 108)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 126)
        Me.Panel1.TabIndex = 182
        '
        'lblLoadCompCH1
        '
        Me.lblLoadCompCH1.Location = New System.Drawing.Point(115, 57)
        Me.lblLoadCompCH1.Name = "lblLoadCompCH1"
        Me.lblLoadCompCH1.Size = New System.Drawing.Size(214, 20)
        Me.lblLoadCompCH1.TabIndex = 262
        Me.lblLoadCompCH1.Text = "Enter Voltage O/p  Load in KΩ"
        '
        'ValueLoadComCH1
        '
        Me.ValueLoadComCH1.Location = New System.Drawing.Point(360, 55)
        Me.ValueLoadComCH1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH1.Name = "ValueLoadComCH1"
        Me.ValueLoadComCH1.Size = New System.Drawing.Size(77, 22)
        Me.ValueLoadComCH1.TabIndex = 261
        Me.ValueLoadComCH1.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'RadButtOut1Volts
        '
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(182, 28)
        Me.RadButtOut1Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1Volts.Name = "RadButtOut1Volts"
        Me.RadButtOut1Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtOut1Volts.TabIndex = 207
        Me.RadButtOut1Volts.TabStop = True
        Me.RadButtOut1Volts.Text = "V"
        Me.RadButtOut1Volts.UseVisualStyleBackColor = True
        '
        'RadButtOut1mA
        '
        Me.RadButtOut1mA.AutoSize = True
        Me.RadButtOut1mA.Location = New System.Drawing.Point(118, 28)
        Me.RadButtOut1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut1mA.TabIndex = 206
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(325, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 16)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "to"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.DecimalPlaces = 2
        Me.UpDownOut1High.Location = New System.Drawing.Point(370, 28)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(67, 22)
        Me.UpDownOut1High.TabIndex = 196
        Me.UpDownOut1High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "Output 1 Tag"
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.DecimalPlaces = 2
        Me.upDownOut1Low.Location = New System.Drawing.Point(242, 28)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(67, 22)
        Me.upDownOut1Low.TabIndex = 195
        Me.upDownOut1Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "Output 1 Signal"
        '
        'lblInfo_Output_1_range
        '
        Me.lblInfo_Output_1_range.AutoSize = True
        Me.lblInfo_Output_1_range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo_Output_1_range.Location = New System.Drawing.Point(3, 8)
        Me.lblInfo_Output_1_range.Name = "lblInfo_Output_1_range"
        Me.lblInfo_Output_1_range.Size = New System.Drawing.Size(66, 16)
        Me.lblInfo_Output_1_range.TabIndex = 188
        Me.lblInfo_Output_1_range.Text = "Range 1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblLoadCompCH2)
        Me.Panel2.Controls.Add(Me.ValueLoadComCH2)
        Me.Panel2.Controls.Add(Me.RadButtOut2V)
        Me.Panel2.Controls.Add(Me.RadButtOut2mA)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtTagNumber2)
        Me.Panel2.Controls.Add(Me.UpDownOut2High)
        Me.Panel2.Controls.Add(Me.UpDownOut2Low)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(312, 313)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(448, 126)
        Me.Panel2.TabIndex = 183
        '
        'lblLoadCompCH2
        '
        Me.lblLoadCompCH2.Location = New System.Drawing.Point(115, 57)
        Me.lblLoadCompCH2.Name = "lblLoadCompCH2"
        Me.lblLoadCompCH2.Size = New System.Drawing.Size(214, 20)
        Me.lblLoadCompCH2.TabIndex = 264
        Me.lblLoadCompCH2.Text = "Enter Voltage O/p  Load in KΩ"
        '
        'ValueLoadComCH2
        '
        Me.ValueLoadComCH2.Location = New System.Drawing.Point(360, 55)
        Me.ValueLoadComCH2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH2.Name = "ValueLoadComCH2"
        Me.ValueLoadComCH2.Size = New System.Drawing.Size(77, 22)
        Me.ValueLoadComCH2.TabIndex = 263
        Me.ValueLoadComCH2.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'RadButtOut2V
        '
        Me.RadButtOut2V.AutoSize = True
        Me.RadButtOut2V.Location = New System.Drawing.Point(182, 28)
        Me.RadButtOut2V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut2V.Name = "RadButtOut2V"
        Me.RadButtOut2V.Size = New System.Drawing.Size(36, 20)
        Me.RadButtOut2V.TabIndex = 206
        Me.RadButtOut2V.TabStop = True
        Me.RadButtOut2V.Text = "V"
        Me.RadButtOut2V.UseVisualStyleBackColor = True
        '
        'RadButtOut2mA
        '
        Me.RadButtOut2mA.AutoSize = True
        Me.RadButtOut2mA.Location = New System.Drawing.Point(118, 28)
        Me.RadButtOut2mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut2mA.Name = "RadButtOut2mA"
        Me.RadButtOut2mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut2mA.TabIndex = 205
        Me.RadButtOut2mA.TabStop = True
        Me.RadButtOut2mA.Text = "mA"
        Me.RadButtOut2mA.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 185
        Me.Label8.Text = "Output 2 Tag"
        '
        'UpDownOut2High
        '
        Me.UpDownOut2High.DecimalPlaces = 2
        Me.UpDownOut2High.Location = New System.Drawing.Point(370, 28)
        Me.UpDownOut2High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut2High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2High.Name = "UpDownOut2High"
        Me.UpDownOut2High.Size = New System.Drawing.Size(67, 22)
        Me.UpDownOut2High.TabIndex = 199
        Me.UpDownOut2High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'UpDownOut2Low
        '
        Me.UpDownOut2Low.DecimalPlaces = 2
        Me.UpDownOut2Low.Location = New System.Drawing.Point(242, 28)
        Me.UpDownOut2Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut2Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2Low.Name = "UpDownOut2Low"
        Me.UpDownOut2Low.Size = New System.Drawing.Size(67, 22)
        Me.UpDownOut2Low.TabIndex = 198
        Me.UpDownOut2Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(325, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 16)
        Me.Label30.TabIndex = 197
        Me.Label30.Text = "to"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 189
        Me.Label12.Text = "Output 2 Signal"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(766, 43)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(125, 154)
        Me.Panel3.TabIndex = 185
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.White
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.Black
        Me.lblIn1Signal.Location = New System.Drawing.Point(10, 39)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(100, 30)
        Me.lblIn1Signal.TabIndex = 148
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.BackColor = System.Drawing.Color.White
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.Black
        Me.lblOut1Signal.Location = New System.Drawing.Point(11, 100)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(100, 30)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 15)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Output"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Input"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Data 1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 15)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Input"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Output"
        '
        'lblIn2Signal
        '
        Me.lblIn2Signal.BackColor = System.Drawing.Color.White
        Me.lblIn2Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn2Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn2Signal.ForeColor = System.Drawing.Color.Black
        Me.lblIn2Signal.Location = New System.Drawing.Point(11, 40)
        Me.lblIn2Signal.Name = "lblIn2Signal"
        Me.lblIn2Signal.Size = New System.Drawing.Size(100, 30)
        Me.lblIn2Signal.TabIndex = 147
        Me.lblIn2Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut2Signal
        '
        Me.lblOut2Signal.BackColor = System.Drawing.Color.White
        Me.lblOut2Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut2Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut2Signal.ForeColor = System.Drawing.Color.Black
        Me.lblOut2Signal.Location = New System.Drawing.Point(9, 100)
        Me.lblOut2Signal.Name = "lblOut2Signal"
        Me.lblOut2Signal.Size = New System.Drawing.Size(100, 30)
        Me.lblOut2Signal.TabIndex = 148
        Me.lblOut2Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblOut2Signal)
        Me.Panel4.Controls.Add(Me.lblIn2Signal)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Location = New System.Drawing.Point(766, 289)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(125, 151)
        Me.Panel4.TabIndex = 186
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 15)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Data 2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator8, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator7, Me.ToolStripButtonHelp, Me.ToolStripSeparator9, Me.ToolStripWarning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(894, 25)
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return " & _
            "to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se" & _
            "nd configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R" & _
            "etrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save " & _
            "the current configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lo" & _
            "ad a configuration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process " & _
            "data from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Te" & _
            "mporarily save the configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load " & _
            "temporarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Record" & _
            "s process data at an adjustable rate."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonHelp
        '
        Me.ToolStripButtonHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonHelp.Image = My.Resources.Resources.question3
        Me.ToolStripButtonHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHelp.Name = "ToolStripButtonHelp"
        Me.ToolStripButtonHelp.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonHelp.Text = "? HELP"
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF" & _
            " document which contains the instructions."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.Color.Red
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.Red
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The de" & _
            "vice is out of sync."
        Me.ToolStripWarning.Visible = False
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
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.RadioButtonSplitter)
        Me.Panel7.Controls.Add(Me.RadioButtonDualChannel)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Location = New System.Drawing.Point(20, 105)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(170, 129)
        Me.Panel7.TabIndex = 193
        '
        'RadioButtonSplitter
        '
        Me.RadioButtonSplitter.AutoSize = True
        Me.RadioButtonSplitter.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSplitter.Location = New System.Drawing.Point(21, 85)
        Me.RadioButtonSplitter.Name = "RadioButtonSplitter"
        Me.RadioButtonSplitter.Size = New System.Drawing.Size(82, 20)
        Me.RadioButtonSplitter.TabIndex = 2
        Me.RadioButtonSplitter.TabStop = True
        Me.RadioButtonSplitter.Text = "Splitter"
        Me.RadioButtonSplitter.UseVisualStyleBackColor = True
        '
        'RadioButtonDualChannel
        '
        Me.RadioButtonDualChannel.AutoSize = True
        Me.RadioButtonDualChannel.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDualChannel.Location = New System.Drawing.Point(21, 57)
        Me.RadioButtonDualChannel.Name = "RadioButtonDualChannel"
        Me.RadioButtonDualChannel.Size = New System.Drawing.Size(123, 20)
        Me.RadioButtonDualChannel.TabIndex = 1
        Me.RadioButtonDualChannel.TabStop = True
        Me.RadioButtonDualChannel.Text = "Dual Channel"
        Me.RadioButtonDualChannel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "SELECT FUNCTION"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.RadButtIn2mA)
        Me.Panel8.Controls.Add(Me.RadButtIn2Volts)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel8.Location = New System.Drawing.Point(196, 248)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(110, 191)
        Me.Panel8.TabIndex = 194
        '
        'RadButtIn2mA
        '
        Me.RadButtIn2mA.AutoSize = True
        Me.RadButtIn2mA.Location = New System.Drawing.Point(23, 49)
        Me.RadButtIn2mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn2mA.Name = "RadButtIn2mA"
        Me.RadButtIn2mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn2mA.TabIndex = 209
        Me.RadButtIn2mA.TabStop = True
        Me.RadButtIn2mA.Text = "mA"
        Me.RadButtIn2mA.UseVisualStyleBackColor = True
        '
        'RadButtIn2Volts
        '
        Me.RadButtIn2Volts.AutoSize = True
        Me.RadButtIn2Volts.Location = New System.Drawing.Point(23, 77)
        Me.RadButtIn2Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn2Volts.Name = "RadButtIn2Volts"
        Me.RadButtIn2Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtIn2Volts.TabIndex = 210
        Me.RadButtIn2Volts.TabStop = True
        Me.RadButtIn2Volts.Text = "V"
        Me.RadButtIn2Volts.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 16)
        Me.Label9.TabIndex = 204
        Me.Label9.Text = "Input 2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(325, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(21, 16)
        Me.Label29.TabIndex = 208
        Me.Label29.Text = "to"
        '
        'UpDownIn2High
        '
        Me.UpDownIn2High.DecimalPlaces = 2
        Me.UpDownIn2High.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownIn2High.Location = New System.Drawing.Point(357, 22)
        Me.UpDownIn2High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn2High.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn2High.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn2High.Name = "UpDownIn2High"
        Me.UpDownIn2High.Size = New System.Drawing.Size(80, 23)
        Me.UpDownIn2High.TabIndex = 207
        '
        'UpDownIn2Low
        '
        Me.UpDownIn2Low.DecimalPlaces = 2
        Me.UpDownIn2Low.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownIn2Low.Location = New System.Drawing.Point(225, 22)
        Me.UpDownIn2Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn2Low.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn2Low.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn2Low.Name = "UpDownIn2Low"
        Me.UpDownIn2Low.Size = New System.Drawing.Size(88, 23)
        Me.UpDownIn2Low.TabIndex = 206
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.RadButtIn1Volts)
        Me.Panel9.Controls.Add(Me.RadButtIn1mA)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(196, 43)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(110, 191)
        Me.Panel9.TabIndex = 195
        '
        'RadButtIn1Volts
        '
        Me.RadButtIn1Volts.AutoSize = True
        Me.RadButtIn1Volts.Location = New System.Drawing.Point(23, 77)
        Me.RadButtIn1Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1Volts.Name = "RadButtIn1Volts"
        Me.RadButtIn1Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtIn1Volts.TabIndex = 209
        Me.RadButtIn1Volts.TabStop = True
        Me.RadButtIn1Volts.Text = "V"
        Me.RadButtIn1Volts.UseVisualStyleBackColor = True
        '
        'RadButtIn1mA
        '
        Me.RadButtIn1mA.AutoSize = True
        Me.RadButtIn1mA.Location = New System.Drawing.Point(23, 49)
        Me.RadButtIn1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1mA.Name = "RadButtIn1mA"
        Me.RadButtIn1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn1mA.TabIndex = 208
        Me.RadButtIn1mA.TabStop = True
        Me.RadButtIn1mA.Text = "mA"
        Me.RadButtIn1mA.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "Input 1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(325, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 207
        Me.Label16.Text = "to"
        '
        'UpDownIn1High
        '
        Me.UpDownIn1High.DecimalPlaces = 2
        Me.UpDownIn1High.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownIn1High.Location = New System.Drawing.Point(357, 22)
        Me.UpDownIn1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn1High.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn1High.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn1High.Name = "UpDownIn1High"
        Me.UpDownIn1High.Size = New System.Drawing.Size(80, 23)
        Me.UpDownIn1High.TabIndex = 206
        '
        'UpDownIn1Low
        '
        Me.UpDownIn1Low.DecimalPlaces = 2
        Me.UpDownIn1Low.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownIn1Low.Location = New System.Drawing.Point(225, 22)
        Me.UpDownIn1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn1Low.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn1Low.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn1Low.Name = "UpDownIn1Low"
        Me.UpDownIn1Low.Size = New System.Drawing.Size(88, 23)
        Me.UpDownIn1Low.TabIndex = 205
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 1000
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(766, 202)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(125, 82)
        Me.PanelMonitor.TabIndex = 196
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(11, 32)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 20)
        Me.ScanRate.TabIndex = 154
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.AutoSize = True
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(6, 3)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(48, 13)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(87, 32)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(86, 31)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'PanelSampleRate
        '
        Me.PanelSampleRate.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelSampleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSampleRate.Controls.Add(Me.Label3)
        Me.PanelSampleRate.Controls.Add(Me.CboResolution1)
        Me.PanelSampleRate.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSampleRate.Location = New System.Drawing.Point(20, 43)
        Me.PanelSampleRate.Name = "PanelSampleRate"
        Me.PanelSampleRate.Size = New System.Drawing.Size(170, 57)
        Me.PanelSampleRate.TabIndex = 262
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "Sample Rate"
        '
        'CboResolution1
        '
        Me.CboResolution1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboResolution1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboResolution1.FormattingEnabled = True
        Me.CboResolution1.Items.AddRange(New Object() {"420 mS", "140 mS", " 70 mS"})
        Me.CboResolution1.Location = New System.Drawing.Point(75, 24)
        Me.CboResolution1.Name = "CboResolution1"
        Me.CboResolution1.Size = New System.Drawing.Size(89, 24)
        Me.CboResolution1.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txt0VCal_1)
        Me.Panel5.Controls.Add(Me.ButtonCal0VIn_1)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.txt30VCal_1)
        Me.Panel5.Controls.Add(Me.txt10VCal_1)
        Me.Panel5.Controls.Add(Me.txt30mACal_1)
        Me.Panel5.Controls.Add(Me.txt20mACal_1)
        Me.Panel5.Controls.Add(Me.ButtonCal50VIn_1)
        Me.Panel5.Controls.Add(Me.ButtonCal10VIn_1)
        Me.Panel5.Controls.Add(Me.ButtonCal50mAIn_1)
        Me.Panel5.Controls.Add(Me.ButtonCal20mAIn_1)
        Me.Panel5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(325, 115)
        Me.Panel5.TabIndex = 263
        '
        'txt0VCal_1
        '
        Me.txt0VCal_1.BackColor = System.Drawing.Color.Black
        Me.txt0VCal_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt0VCal_1.Location = New System.Drawing.Point(85, 19)
        Me.txt0VCal_1.Name = "txt0VCal_1"
        Me.txt0VCal_1.ReadOnly = True
        Me.txt0VCal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt0VCal_1.TabIndex = 122
        '
        'ButtonCal0VIn_1
        '
        Me.ButtonCal0VIn_1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonCal0VIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal0VIn_1.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal0VIn_1.Location = New System.Drawing.Point(10, 17)
        Me.ButtonCal0VIn_1.Name = "ButtonCal0VIn_1"
        Me.ButtonCal0VIn_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal0VIn_1.TabIndex = 121
        Me.ButtonCal0VIn_1.Text = "0V In"
        Me.ButtonCal0VIn_1.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(167, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "CH 1 I/P CALIBRATION"
        '
        'txt30VCal_1
        '
        Me.txt30VCal_1.BackColor = System.Drawing.Color.Black
        Me.txt30VCal_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt30VCal_1.Location = New System.Drawing.Point(84, 75)
        Me.txt30VCal_1.Name = "txt30VCal_1"
        Me.txt30VCal_1.ReadOnly = True
        Me.txt30VCal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt30VCal_1.TabIndex = 119
        '
        'txt10VCal_1
        '
        Me.txt10VCal_1.BackColor = System.Drawing.Color.Black
        Me.txt10VCal_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt10VCal_1.Location = New System.Drawing.Point(85, 47)
        Me.txt10VCal_1.Name = "txt10VCal_1"
        Me.txt10VCal_1.ReadOnly = True
        Me.txt10VCal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt10VCal_1.TabIndex = 118
        '
        'txt30mACal_1
        '
        Me.txt30mACal_1.BackColor = System.Drawing.Color.Black
        Me.txt30mACal_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt30mACal_1.Location = New System.Drawing.Point(236, 49)
        Me.txt30mACal_1.Name = "txt30mACal_1"
        Me.txt30mACal_1.ReadOnly = True
        Me.txt30mACal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt30mACal_1.TabIndex = 117
        '
        'txt20mACal_1
        '
        Me.txt20mACal_1.BackColor = System.Drawing.Color.Black
        Me.txt20mACal_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt20mACal_1.Location = New System.Drawing.Point(236, 19)
        Me.txt20mACal_1.Name = "txt20mACal_1"
        Me.txt20mACal_1.ReadOnly = True
        Me.txt20mACal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt20mACal_1.TabIndex = 116
        '
        'ButtonCal50VIn_1
        '
        Me.ButtonCal50VIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50VIn_1.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal50VIn_1.Location = New System.Drawing.Point(8, 73)
        Me.ButtonCal50VIn_1.Name = "ButtonCal50VIn_1"
        Me.ButtonCal50VIn_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal50VIn_1.TabIndex = 115
        Me.ButtonCal50VIn_1.Text = "50V In"
        Me.ButtonCal50VIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal10VIn_1
        '
        Me.ButtonCal10VIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal10VIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal10VIn_1.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal10VIn_1.Location = New System.Drawing.Point(10, 45)
        Me.ButtonCal10VIn_1.Name = "ButtonCal10VIn_1"
        Me.ButtonCal10VIn_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10VIn_1.TabIndex = 114
        Me.ButtonCal10VIn_1.Text = "10V In"
        Me.ButtonCal10VIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal50mAIn_1
        '
        Me.ButtonCal50mAIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mAIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50mAIn_1.Location = New System.Drawing.Point(162, 47)
        Me.ButtonCal50mAIn_1.Name = "ButtonCal50mAIn_1"
        Me.ButtonCal50mAIn_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal50mAIn_1.TabIndex = 113
        Me.ButtonCal50mAIn_1.Text = "50mA In"
        Me.ButtonCal50mAIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal20mAIn_1
        '
        Me.ButtonCal20mAIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal20mAIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mAIn_1.Location = New System.Drawing.Point(162, 17)
        Me.ButtonCal20mAIn_1.Name = "ButtonCal20mAIn_1"
        Me.ButtonCal20mAIn_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal20mAIn_1.TabIndex = 112
        Me.ButtonCal20mAIn_1.Text = "20mA In"
        Me.ButtonCal20mAIn_1.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.txt0VCal_2)
        Me.Panel10.Controls.Add(Me.ButtonCal0VIn_2)
        Me.Panel10.Controls.Add(Me.Label37)
        Me.Panel10.Controls.Add(Me.txt30VCalData_2)
        Me.Panel10.Controls.Add(Me.txt10VCalData_2)
        Me.Panel10.Controls.Add(Me.txt30mACalData_2)
        Me.Panel10.Controls.Add(Me.txt20mACalData_2)
        Me.Panel10.Controls.Add(Me.ButtonCal50VIn_2)
        Me.Panel10.Controls.Add(Me.ButtonCal10VIn_2)
        Me.Panel10.Controls.Add(Me.ButtonCal50mAIn_2)
        Me.Panel10.Controls.Add(Me.ButtonCal20mAIn_2)
        Me.Panel10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel10.Location = New System.Drawing.Point(3, 124)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(325, 119)
        Me.Panel10.TabIndex = 264
        '
        'txt0VCal_2
        '
        Me.txt0VCal_2.BackColor = System.Drawing.Color.Black
        Me.txt0VCal_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt0VCal_2.Location = New System.Drawing.Point(85, 30)
        Me.txt0VCal_2.Name = "txt0VCal_2"
        Me.txt0VCal_2.ReadOnly = True
        Me.txt0VCal_2.Size = New System.Drawing.Size(71, 20)
        Me.txt0VCal_2.TabIndex = 151
        '
        'ButtonCal0VIn_2
        '
        Me.ButtonCal0VIn_2.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonCal0VIn_2.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal0VIn_2.Location = New System.Drawing.Point(10, 30)
        Me.ButtonCal0VIn_2.Name = "ButtonCal0VIn_2"
        Me.ButtonCal0VIn_2.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal0VIn_2.TabIndex = 150
        Me.ButtonCal0VIn_2.Text = "0V In"
        Me.ButtonCal0VIn_2.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(7, 7)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(163, 16)
        Me.Label37.TabIndex = 149
        Me.Label37.Text = "CH2 I/P CALIBRATION"
        '
        'txt30VCalData_2
        '
        Me.txt30VCalData_2.BackColor = System.Drawing.Color.Black
        Me.txt30VCalData_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt30VCalData_2.Location = New System.Drawing.Point(84, 84)
        Me.txt30VCalData_2.Name = "txt30VCalData_2"
        Me.txt30VCalData_2.ReadOnly = True
        Me.txt30VCalData_2.Size = New System.Drawing.Size(71, 20)
        Me.txt30VCalData_2.TabIndex = 148
        '
        'txt10VCalData_2
        '
        Me.txt10VCalData_2.BackColor = System.Drawing.Color.Black
        Me.txt10VCalData_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt10VCalData_2.Location = New System.Drawing.Point(84, 56)
        Me.txt10VCalData_2.Name = "txt10VCalData_2"
        Me.txt10VCalData_2.ReadOnly = True
        Me.txt10VCalData_2.Size = New System.Drawing.Size(71, 20)
        Me.txt10VCalData_2.TabIndex = 147
        '
        'txt30mACalData_2
        '
        Me.txt30mACalData_2.BackColor = System.Drawing.Color.Black
        Me.txt30mACalData_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt30mACalData_2.Location = New System.Drawing.Point(236, 61)
        Me.txt30mACalData_2.Name = "txt30mACalData_2"
        Me.txt30mACalData_2.ReadOnly = True
        Me.txt30mACalData_2.Size = New System.Drawing.Size(71, 20)
        Me.txt30mACalData_2.TabIndex = 146
        '
        'txt20mACalData_2
        '
        Me.txt20mACalData_2.BackColor = System.Drawing.Color.Black
        Me.txt20mACalData_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.txt20mACalData_2.Location = New System.Drawing.Point(236, 33)
        Me.txt20mACalData_2.Name = "txt20mACalData_2"
        Me.txt20mACalData_2.ReadOnly = True
        Me.txt20mACalData_2.Size = New System.Drawing.Size(71, 20)
        Me.txt20mACalData_2.TabIndex = 145
        '
        'ButtonCal50VIn_2
        '
        Me.ButtonCal50VIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50VIn_2.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal50VIn_2.Location = New System.Drawing.Point(10, 84)
        Me.ButtonCal50VIn_2.Name = "ButtonCal50VIn_2"
        Me.ButtonCal50VIn_2.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal50VIn_2.TabIndex = 144
        Me.ButtonCal50VIn_2.Text = "50V In"
        Me.ButtonCal50VIn_2.UseVisualStyleBackColor = False
        '
        'ButtonCal10VIn_2
        '
        Me.ButtonCal10VIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal10VIn_2.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal10VIn_2.Location = New System.Drawing.Point(10, 56)
        Me.ButtonCal10VIn_2.Name = "ButtonCal10VIn_2"
        Me.ButtonCal10VIn_2.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10VIn_2.TabIndex = 143
        Me.ButtonCal10VIn_2.Text = "10V In"
        Me.ButtonCal10VIn_2.UseVisualStyleBackColor = False
        '
        'ButtonCal50mAIn_2
        '
        Me.ButtonCal50mAIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mAIn_2.Location = New System.Drawing.Point(162, 60)
        Me.ButtonCal50mAIn_2.Name = "ButtonCal50mAIn_2"
        Me.ButtonCal50mAIn_2.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal50mAIn_2.TabIndex = 142
        Me.ButtonCal50mAIn_2.Text = "50mA In"
        Me.ButtonCal50mAIn_2.UseVisualStyleBackColor = False
        '
        'ButtonCal20mAIn_2
        '
        Me.ButtonCal20mAIn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal20mAIn_2.Location = New System.Drawing.Point(162, 30)
        Me.ButtonCal20mAIn_2.Name = "ButtonCal20mAIn_2"
        Me.ButtonCal20mAIn_2.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal20mAIn_2.TabIndex = 141
        Me.ButtonCal20mAIn_2.Text = "20mA In"
        Me.ButtonCal20mAIn_2.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.TxtCalData_10mA_1)
        Me.Panel6.Controls.Add(Me.ButtonCal10mA_1)
        Me.Panel6.Controls.Add(Me.ButtonPreset10mAOut)
        Me.Panel6.Controls.Add(Me.Label40)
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
        Me.Panel6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(334, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(344, 114)
        Me.Panel6.TabIndex = 265
        '
        'TxtCalData_10mA_1
        '
        Me.TxtCalData_10mA_1.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_10mA_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_10mA_1.Location = New System.Drawing.Point(262, 56)
        Me.TxtCalData_10mA_1.Name = "TxtCalData_10mA_1"
        Me.TxtCalData_10mA_1.ReadOnly = True
        Me.TxtCalData_10mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10mA_1.TabIndex = 223
        '
        'ButtonCal10mA_1
        '
        Me.ButtonCal10mA_1.BackColor = System.Drawing.Color.NavajoWhite
        Me.ButtonCal10mA_1.Location = New System.Drawing.Point(186, 54)
        Me.ButtonCal10mA_1.Name = "ButtonCal10mA_1"
        Me.ButtonCal10mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10mA_1.TabIndex = 222
        Me.ButtonCal10mA_1.Text = "Cal 10.0 mA "
        Me.ButtonCal10mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset10mAOut
        '
        Me.ButtonPreset10mAOut.BackColor = System.Drawing.Color.NavajoWhite
        Me.ButtonPreset10mAOut.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPreset10mAOut.Location = New System.Drawing.Point(98, 54)
        Me.ButtonPreset10mAOut.Name = "ButtonPreset10mAOut"
        Me.ButtonPreset10mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset10mAOut.TabIndex = 221
        Me.ButtonPreset10mAOut.Text = "10.0 mA"
        Me.ButtonPreset10mAOut.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(85, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = "CHL 1 OUT"
        '
        'txtCalSample_1
        '
        Me.txtCalSample_1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_1.ForeColor = System.Drawing.Color.Red
        Me.txtCalSample_1.Location = New System.Drawing.Point(6, 42)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(87, 32)
        Me.txtCalSample_1.TabIndex = 151
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCalData_10_0V_1
        '
        Me.TxtCalData_10_0V_1.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_10_0V_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_10_0V_1.Location = New System.Drawing.Point(263, 84)
        Me.TxtCalData_10_0V_1.Name = "TxtCalData_10_0V_1"
        Me.TxtCalData_10_0V_1.ReadOnly = True
        Me.TxtCalData_10_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10_0V_1.TabIndex = 150
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_19_5mA_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(262, 31)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_0_5mA_1
        '
        Me.TxtCalData_0_5mA_1.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_0_5mA_1.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(262, 5)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.ReadOnly = True
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_1.TabIndex = 147
        '
        'ButtonCal10_0V_1
        '
        Me.ButtonCal10_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal10_0V_1.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(185, 81)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal10_0V_1.TabIndex = 146
        Me.ButtonCal10_0V_1.Text = "Cal 10 V"
        Me.ButtonCal10_0V_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset10_0VOut
        '
        Me.ButtonPreset10_0VOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonPreset10_0VOut.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPreset10_0VOut.ForeColor = System.Drawing.Color.Black
        Me.ButtonPreset10_0VOut.Location = New System.Drawing.Point(98, 80)
        Me.ButtonPreset10_0VOut.Name = "ButtonPreset10_0VOut"
        Me.ButtonPreset10_0VOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset10_0VOut.TabIndex = 220
        Me.ButtonPreset10_0VOut.Text = "10V"
        Me.ButtonPreset10_0VOut.UseVisualStyleBackColor = False
        '
        'ButtonCal20mA_1
        '
        Me.ButtonCal20mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal20mA_1.Location = New System.Drawing.Point(185, 29)
        Me.ButtonCal20mA_1.Name = "ButtonCal20mA_1"
        Me.ButtonCal20mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal20mA_1.TabIndex = 144
        Me.ButtonCal20mA_1.Text = "Cal 20.0 mA "
        Me.ButtonCal20mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset20mAOut
        '
        Me.ButtonPreset20mAOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonPreset20mAOut.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPreset20mAOut.Location = New System.Drawing.Point(98, 29)
        Me.ButtonPreset20mAOut.Name = "ButtonPreset20mAOut"
        Me.ButtonPreset20mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset20mAOut.TabIndex = 218
        Me.ButtonPreset20mAOut.Text = "20.0 mA"
        Me.ButtonPreset20mAOut.UseVisualStyleBackColor = False
        '
        'ButtonCal0_5mA_1
        '
        Me.ButtonCal0_5mA_1.BackColor = System.Drawing.Color.Linen
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(185, 3)
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(74, 22)
        Me.ButtonCal0_5mA_1.TabIndex = 143
        Me.ButtonCal0_5mA_1.Text = "Cal 0.5 mA "
        Me.ButtonCal0_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset0_5mAOut
        '
        Me.ButtonPreset0_5mAOut.BackColor = System.Drawing.Color.Linen
        Me.ButtonPreset0_5mAOut.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPreset0_5mAOut.Location = New System.Drawing.Point(98, 3)
        Me.ButtonPreset0_5mAOut.Name = "ButtonPreset0_5mAOut"
        Me.ButtonPreset0_5mAOut.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset0_5mAOut.TabIndex = 217
        Me.ButtonPreset0_5mAOut.Text = "0.5 mA"
        Me.ButtonPreset0_5mAOut.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.ButtonPreset10mAOut2)
        Me.Panel11.Controls.Add(Me.ButtonCal10mA_2)
        Me.Panel11.Controls.Add(Me.TxtCalData10mA_2)
        Me.Panel11.Controls.Add(Me.ButtonPressSet10VoutCH2)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.ButtonPresSet20mAOutCh2)
        Me.Panel11.Controls.Add(Me.txtCalSample_2)
        Me.Panel11.Controls.Add(Me.ButtonPress0_5mAOutCH2)
        Me.Panel11.Controls.Add(Me.TxtCalData_10_0V_2)
        Me.Panel11.Controls.Add(Me.TxtCalData_19_5mA_2)
        Me.Panel11.Controls.Add(Me.TxtCalData_0_5mA_2)
        Me.Panel11.Controls.Add(Me.ButtonCal10_0V_2)
        Me.Panel11.Controls.Add(Me.ButtonCal20mA_2)
        Me.Panel11.Controls.Add(Me.ButtonCal0_5mA_2)
        Me.Panel11.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(334, 124)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(344, 119)
        Me.Panel11.TabIndex = 266
        '
        'ButtonPreset10mAOut2
        '
        Me.ButtonPreset10mAOut2.BackColor = System.Drawing.Color.NavajoWhite
        Me.ButtonPreset10mAOut2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPreset10mAOut2.Location = New System.Drawing.Point(100, 57)
        Me.ButtonPreset10mAOut2.Name = "ButtonPreset10mAOut2"
        Me.ButtonPreset10mAOut2.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPreset10mAOut2.TabIndex = 231
        Me.ButtonPreset10mAOut2.Text = "10.0 mA"
        Me.ButtonPreset10mAOut2.UseVisualStyleBackColor = False
        '
        'ButtonCal10mA_2
        '
        Me.ButtonCal10mA_2.BackColor = System.Drawing.Color.NavajoWhite
        Me.ButtonCal10mA_2.Location = New System.Drawing.Point(187, 57)
        Me.ButtonCal10mA_2.Name = "ButtonCal10mA_2"
        Me.ButtonCal10mA_2.Size = New System.Drawing.Size(72, 22)
        Me.ButtonCal10mA_2.TabIndex = 230
        Me.ButtonCal10mA_2.Text = "Cal 10.0 mA "
        Me.ButtonCal10mA_2.UseVisualStyleBackColor = False
        '
        'TxtCalData10mA_2
        '
        Me.TxtCalData10mA_2.BackColor = System.Drawing.Color.Black
        Me.TxtCalData10mA_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData10mA_2.Location = New System.Drawing.Point(263, 57)
        Me.TxtCalData10mA_2.Name = "TxtCalData10mA_2"
        Me.TxtCalData10mA_2.ReadOnly = True
        Me.TxtCalData10mA_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData10mA_2.TabIndex = 229
        '
        'ButtonPressSet10VoutCH2
        '
        Me.ButtonPressSet10VoutCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonPressSet10VoutCH2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPressSet10VoutCH2.ForeColor = System.Drawing.Color.Black
        Me.ButtonPressSet10VoutCH2.Location = New System.Drawing.Point(100, 86)
        Me.ButtonPressSet10VoutCH2.Name = "ButtonPressSet10VoutCH2"
        Me.ButtonPressSet10VoutCH2.Size = New System.Drawing.Size(72, 24)
        Me.ButtonPressSet10VoutCH2.TabIndex = 228
        Me.ButtonPressSet10VoutCH2.Text = "10V "
        Me.ButtonPressSet10VoutCH2.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 7)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(77, 16)
        Me.Label43.TabIndex = 145
        Me.Label43.Text = "CH 2 OUT"
        '
        'ButtonPresSet20mAOutCh2
        '
        Me.ButtonPresSet20mAOutCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonPresSet20mAOutCh2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonPresSet20mAOutCh2.Location = New System.Drawing.Point(100, 30)
        Me.ButtonPresSet20mAOutCh2.Name = "ButtonPresSet20mAOutCh2"
        Me.ButtonPresSet20mAOutCh2.Size = New System.Drawing.Size(72, 24)
        Me.ButtonPresSet20mAOutCh2.TabIndex = 227
        Me.ButtonPresSet20mAOutCh2.Text = " 20.0 mA "
        Me.ButtonPresSet20mAOutCh2.UseVisualStyleBackColor = False
        '
        'txtCalSample_2
        '
        Me.txtCalSample_2.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_2.ForeColor = System.Drawing.Color.Red
        Me.txtCalSample_2.Location = New System.Drawing.Point(6, 51)
        Me.txtCalSample_2.Name = "txtCalSample_2"
        Me.txtCalSample_2.Size = New System.Drawing.Size(87, 32)
        Me.txtCalSample_2.TabIndex = 144
        Me.txtCalSample_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPress0_5mAOutCH2
        '
        Me.ButtonPress0_5mAOutCH2.BackColor = System.Drawing.Color.Linen
        Me.ButtonPress0_5mAOutCH2.Location = New System.Drawing.Point(100, 3)
        Me.ButtonPress0_5mAOutCH2.Name = "ButtonPress0_5mAOutCH2"
        Me.ButtonPress0_5mAOutCH2.Size = New System.Drawing.Size(72, 24)
        Me.ButtonPress0_5mAOutCH2.TabIndex = 226
        Me.ButtonPress0_5mAOutCH2.Text = "0.5 mA"
        Me.ButtonPress0_5mAOutCH2.UseVisualStyleBackColor = False
        '
        'TxtCalData_10_0V_2
        '
        Me.TxtCalData_10_0V_2.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_10_0V_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_10_0V_2.Location = New System.Drawing.Point(263, 87)
        Me.TxtCalData_10_0V_2.Name = "TxtCalData_10_0V_2"
        Me.TxtCalData_10_0V_2.ReadOnly = True
        Me.TxtCalData_10_0V_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10_0V_2.TabIndex = 135
        '
        'TxtCalData_19_5mA_2
        '
        Me.TxtCalData_19_5mA_2.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_19_5mA_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_19_5mA_2.Location = New System.Drawing.Point(263, 34)
        Me.TxtCalData_19_5mA_2.Name = "TxtCalData_19_5mA_2"
        Me.TxtCalData_19_5mA_2.ReadOnly = True
        Me.TxtCalData_19_5mA_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_2.TabIndex = 133
        '
        'TxtCalData_0_5mA_2
        '
        Me.TxtCalData_0_5mA_2.BackColor = System.Drawing.Color.Black
        Me.TxtCalData_0_5mA_2.ForeColor = System.Drawing.Color.SpringGreen
        Me.TxtCalData_0_5mA_2.Location = New System.Drawing.Point(264, 5)
        Me.TxtCalData_0_5mA_2.Name = "TxtCalData_0_5mA_2"
        Me.TxtCalData_0_5mA_2.ReadOnly = True
        Me.TxtCalData_0_5mA_2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_2.TabIndex = 132
        '
        'ButtonCal10_0V_2
        '
        Me.ButtonCal10_0V_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal10_0V_2.ForeColor = System.Drawing.Color.Black
        Me.ButtonCal10_0V_2.Location = New System.Drawing.Point(187, 86)
        Me.ButtonCal10_0V_2.Name = "ButtonCal10_0V_2"
        Me.ButtonCal10_0V_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal10_0V_2.TabIndex = 131
        Me.ButtonCal10_0V_2.Text = "Cal 10V"
        Me.ButtonCal10_0V_2.UseVisualStyleBackColor = False
        '
        'ButtonCal20mA_2
        '
        Me.ButtonCal20mA_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal20mA_2.Location = New System.Drawing.Point(186, 32)
        Me.ButtonCal20mA_2.Name = "ButtonCal20mA_2"
        Me.ButtonCal20mA_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal20mA_2.TabIndex = 129
        Me.ButtonCal20mA_2.Text = "Cal 20mA"
        Me.ButtonCal20mA_2.UseVisualStyleBackColor = False
        '
        'ButtonCal0_5mA_2
        '
        Me.ButtonCal0_5mA_2.BackColor = System.Drawing.Color.Linen
        Me.ButtonCal0_5mA_2.Location = New System.Drawing.Point(186, 3)
        Me.ButtonCal0_5mA_2.Name = "ButtonCal0_5mA_2"
        Me.ButtonCal0_5mA_2.Size = New System.Drawing.Size(71, 24)
        Me.ButtonCal0_5mA_2.TabIndex = 128
        Me.ButtonCal0_5mA_2.Text = "Cal 0.5mA"
        Me.ButtonCal0_5mA_2.UseVisualStyleBackColor = False
        '
        'ButtonCalVoltageIn
        '
        Me.ButtonCalVoltageIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalVoltageIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalVoltageIn.ForeColor = System.Drawing.Color.Black
        Me.ButtonCalVoltageIn.Location = New System.Drawing.Point(5, 250)
        Me.ButtonCalVoltageIn.Name = "ButtonCalVoltageIn"
        Me.ButtonCalVoltageIn.Size = New System.Drawing.Size(143, 23)
        Me.ButtonCalVoltageIn.TabIndex = 268
        Me.ButtonCalVoltageIn.Text = "SET VOLTAGE I/P"
        Me.ButtonCalVoltageIn.UseVisualStyleBackColor = False
        '
        'ButtonCalCurrentIn
        '
        Me.ButtonCalCurrentIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalCurrentIn.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalCurrentIn.Location = New System.Drawing.Point(154, 250)
        Me.ButtonCalCurrentIn.Name = "ButtonCalCurrentIn"
        Me.ButtonCalCurrentIn.Size = New System.Drawing.Size(145, 25)
        Me.ButtonCalCurrentIn.TabIndex = 269
        Me.ButtonCalCurrentIn.Text = "SET CURRENT I/P"
        Me.ButtonCalCurrentIn.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(531, 249)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(94, 25)
        Me.cmdReadCal.TabIndex = 270
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(634, 248)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(134, 25)
        Me.ButtonFactoryReset.TabIndex = 271
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'PanelCalibration
        '
        Me.PanelCalibration.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelCalibration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCalibration.Controls.Add(Me.ModelCode)
        Me.PanelCalibration.Controls.Add(Me.LoadCalFromHex)
        Me.PanelCalibration.Controls.Add(Me.saveCalToHex)
        Me.PanelCalibration.Controls.Add(Me.ExitCal)
        Me.PanelCalibration.Controls.Add(Me.Panel5)
        Me.PanelCalibration.Controls.Add(Me.cmdReadCal)
        Me.PanelCalibration.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCalibration.Controls.Add(Me.Panel10)
        Me.PanelCalibration.Controls.Add(Me.Panel6)
        Me.PanelCalibration.Controls.Add(Me.ButtonCalCurrentIn)
        Me.PanelCalibration.Controls.Add(Me.Panel11)
        Me.PanelCalibration.Controls.Add(Me.ButtonCalVoltageIn)
        Me.PanelCalibration.Location = New System.Drawing.Point(6, 445)
        Me.PanelCalibration.Name = "PanelCalibration"
        Me.PanelCalibration.Size = New System.Drawing.Size(885, 278)
        Me.PanelCalibration.TabIndex = 272
        '
        'ModelCode
        '
        Me.ModelCode.BackColor = System.Drawing.Color.LightYellow
        Me.ModelCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModelCode.Controls.Add(Me.SoftwareVersion)
        Me.ModelCode.Controls.Add(Me.ReadInfo)
        Me.ModelCode.Controls.Add(Me.SetCalDate)
        Me.ModelCode.Controls.Add(Me.SetSerialNumber)
        Me.ModelCode.Controls.Add(Me.lblCalDate)
        Me.ModelCode.Controls.Add(Me.lblSoftwareNumber)
        Me.ModelCode.Controls.Add(Me.lblModelName)
        Me.ModelCode.Controls.Add(Me.lblModelCode)
        Me.ModelCode.Controls.Add(Me.HardwareVersion)
        Me.ModelCode.Controls.Add(Me.SerialNumberVar)
        Me.ModelCode.Controls.Add(Me.SerialNumber)
        Me.ModelCode.Controls.Add(Me.Label21)
        Me.ModelCode.Controls.Add(Me.Label7)
        Me.ModelCode.Controls.Add(Me.Label10)
        Me.ModelCode.Location = New System.Drawing.Point(683, 5)
        Me.ModelCode.Name = "ModelCode"
        Me.ModelCode.Size = New System.Drawing.Size(193, 238)
        Me.ModelCode.TabIndex = 278
        '
        'SoftwareVersion
        '
        Me.SoftwareVersion.AutoSize = True
        Me.SoftwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoftwareVersion.Location = New System.Drawing.Point(11, 57)
        Me.SoftwareVersion.Name = "SoftwareVersion"
        Me.SoftwareVersion.Size = New System.Drawing.Size(111, 15)
        Me.SoftwareVersion.TabIndex = 211
        Me.SoftwareVersion.Text = "Software   Ver  **/**"
        '
        'ReadInfo
        '
        Me.ReadInfo.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ReadInfo.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadInfo.Location = New System.Drawing.Point(105, 3)
        Me.ReadInfo.Name = "ReadInfo"
        Me.ReadInfo.Size = New System.Drawing.Size(85, 24)
        Me.ReadInfo.TabIndex = 210
        Me.ReadInfo.Text = "Read Info"
        Me.ReadInfo.UseVisualStyleBackColor = False
        '
        'SetCalDate
        '
        Me.SetCalDate.BackColor = System.Drawing.Color.LightCyan
        Me.SetCalDate.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetCalDate.Location = New System.Drawing.Point(99, 210)
        Me.SetCalDate.Name = "SetCalDate"
        Me.SetCalDate.Size = New System.Drawing.Size(85, 24)
        Me.SetCalDate.TabIndex = 209
        Me.SetCalDate.Text = "Set Cal Date"
        Me.SetCalDate.UseVisualStyleBackColor = False
        '
        'SetSerialNumber
        '
        Me.SetSerialNumber.BackColor = System.Drawing.Color.PowderBlue
        Me.SetSerialNumber.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetSerialNumber.Location = New System.Drawing.Point(99, 161)
        Me.SetSerialNumber.Name = "SetSerialNumber"
        Me.SetSerialNumber.Size = New System.Drawing.Size(85, 24)
        Me.SetSerialNumber.TabIndex = 208
        Me.SetSerialNumber.Text = "Set S/No"
        Me.SetSerialNumber.UseVisualStyleBackColor = False
        '
        'lblCalDate
        '
        Me.lblCalDate.AutoSize = True
        Me.lblCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalDate.ForeColor = System.Drawing.Color.Black
        Me.lblCalDate.Location = New System.Drawing.Point(12, 189)
        Me.lblCalDate.Name = "lblCalDate"
        Me.lblCalDate.Size = New System.Drawing.Size(106, 15)
        Me.lblCalDate.TabIndex = 207
        Me.lblCalDate.Text = "CalDate **/**/**"
        '
        'lblSoftwareNumber
        '
        Me.lblSoftwareNumber.AutoSize = True
        Me.lblSoftwareNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareNumber.Location = New System.Drawing.Point(11, 37)
        Me.lblSoftwareNumber.Name = "lblSoftwareNumber"
        Me.lblSoftwareNumber.Size = New System.Drawing.Size(128, 15)
        Me.lblSoftwareNumber.TabIndex = 206
        Me.lblSoftwareNumber.Text = "Software Number F***"
        '
        'lblModelName
        '
        Me.lblModelName.AutoSize = True
        Me.lblModelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelName.Location = New System.Drawing.Point(11, 118)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.Size = New System.Drawing.Size(79, 15)
        Me.lblModelName.TabIndex = 205
        Me.lblModelName.Text = "Model Name"
        '
        'lblModelCode
        '
        Me.lblModelCode.AutoSize = True
        Me.lblModelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelCode.Location = New System.Drawing.Point(11, 98)
        Me.lblModelCode.Name = "lblModelCode"
        Me.lblModelCode.Size = New System.Drawing.Size(74, 15)
        Me.lblModelCode.TabIndex = 204
        Me.lblModelCode.Text = "Model Code"
        '
        'HardwareVersion
        '
        Me.HardwareVersion.AutoSize = True
        Me.HardwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HardwareVersion.Location = New System.Drawing.Point(11, 78)
        Me.HardwareVersion.Name = "HardwareVersion"
        Me.HardwareVersion.Size = New System.Drawing.Size(117, 15)
        Me.HardwareVersion.TabIndex = 203
        Me.HardwareVersion.Text = "Hardware   Ver  **/**"
        '
        'SerialNumberVar
        '
        Me.SerialNumberVar.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialNumberVar.ForeColor = System.Drawing.Color.Black
        Me.SerialNumberVar.Location = New System.Drawing.Point(137, 135)
        Me.SerialNumberVar.Maximum = New Decimal(New Integer() {199, 0, 0, 0})
        Me.SerialNumberVar.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SerialNumberVar.Name = "SerialNumberVar"
        Me.SerialNumberVar.Size = New System.Drawing.Size(47, 21)
        Me.SerialNumberVar.TabIndex = 201
        Me.SerialNumberVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SerialNumberVar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SerialNumber
        '
        Me.SerialNumber.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialNumber.ForeColor = System.Drawing.Color.Black
        Me.SerialNumber.Location = New System.Drawing.Point(50, 136)
        Me.SerialNumber.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.SerialNumber.Minimum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.SerialNumber.Name = "SerialNumber"
        Me.SerialNumber.Size = New System.Drawing.Size(72, 21)
        Me.SerialNumber.TabIndex = 200
        Me.SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SerialNumber.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(126, 139)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 16)
        Me.Label21.TabIndex = 155
        Me.Label21.Text = "/"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(11, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "S/No"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 153
        Me.Label10.Text = "INFORMATION"
        '
        'LoadCalFromHex
        '
        Me.LoadCalFromHex.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.LoadCalFromHex.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCalFromHex.Location = New System.Drawing.Point(325, 250)
        Me.LoadCalFromHex.Name = "LoadCalFromHex"
        Me.LoadCalFromHex.Size = New System.Drawing.Size(93, 25)
        Me.LoadCalFromHex.TabIndex = 277
        Me.LoadCalFromHex.Text = "Load file"
        Me.LoadCalFromHex.UseVisualStyleBackColor = False
        '
        'saveCalToHex
        '
        Me.saveCalToHex.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.saveCalToHex.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveCalToHex.Location = New System.Drawing.Point(424, 250)
        Me.saveCalToHex.Name = "saveCalToHex"
        Me.saveCalToHex.Size = New System.Drawing.Size(94, 25)
        Me.saveCalToHex.TabIndex = 275
        Me.saveCalToHex.Text = "Save to file"
        Me.saveCalToHex.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.Color.LightSalmon
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(771, 248)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(94, 25)
        Me.ExitCal.TabIndex = 272
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblInfo_Output_1_range)
        Me.Panel12.Controls.Add(Me.UpDownIn1Low)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.UpDownIn1High)
        Me.Panel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel12.Location = New System.Drawing.Point(312, 43)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(448, 57)
        Me.Panel12.TabIndex = 273
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.lblInfo_Output_2_range)
        Me.Panel13.Controls.Add(Me.UpDownIn2Low)
        Me.Panel13.Controls.Add(Me.UpDownIn2High)
        Me.Panel13.Controls.Add(Me.Label29)
        Me.Panel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel13.Location = New System.Drawing.Point(312, 248)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(448, 57)
        Me.Panel13.TabIndex = 274
        '
        'lblInfo_Output_2_range
        '
        Me.lblInfo_Output_2_range.AutoSize = True
        Me.lblInfo_Output_2_range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo_Output_2_range.Location = New System.Drawing.Point(3, 8)
        Me.lblInfo_Output_2_range.Name = "lblInfo_Output_2_range"
        Me.lblInfo_Output_2_range.Size = New System.Drawing.Size(66, 16)
        Me.lblInfo_Output_2_range.TabIndex = 209
        Me.lblInfo_Output_2_range.Text = "Range 2"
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
        'VALNOTRA1750
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(894, 727)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.PanelCalibration)
        Me.Controls.Add(Me.PanelSampleRate)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1750"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1750 - DIN RAIL MOUNTED DUAL CHANNEL CONDITIONER/SPLITTER BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.UpDownIn2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownIn2Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.UpDownIn1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownIn1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSampleRate.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.PanelCalibration.ResumeLayout(False)
        Me.ModelCode.ResumeLayout(False)
        Me.ModelCode.PerformLayout()
        CType(Me.SerialNumberVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
