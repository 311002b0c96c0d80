Partial Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1700))
        Me.DataSet1 = New System.Data.DataSet
        Me.TextBoxTag = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ComboBoxTripAction2 = New System.Windows.Forms.ComboBox
        Me.ComboBoxTripAction1 = New System.Windows.Forms.ComboBox
        Me.LabelRelayAction = New System.Windows.Forms.Label
        Me.NumUpDownDelayOff2 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownDelayOff1 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownDelayOn2 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownDelayOn1 = New System.Windows.Forms.NumericUpDown
        Me.LabelProcessUnits3 = New System.Windows.Forms.Label
        Me.NumUpDownDeadBand2 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownDeadBand1 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownSetpoint2 = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownSetpoint1 = New System.Windows.Forms.NumericUpDown
        Me.LabelRelayOff = New System.Windows.Forms.Label
        Me.LabelRelayOn = New System.Windows.Forms.Label
        Me.LabelRelayDelay = New System.Windows.Forms.Label
        Me.LabelRelayDeadBand = New System.Windows.Forms.Label
        Me.LabelRelay2 = New System.Windows.Forms.Label
        Me.LabelRelaySetpoint = New System.Windows.Forms.Label
        Me.LabelRelay1 = New System.Windows.Forms.Label
        Me.LabelTagNumber = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelUserTrimApplied = New System.Windows.Forms.Label
        Me.NumUpDownProcessOutHigh = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownProcessOutLow = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownHighSignalOut = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownLowSignalOut = New System.Windows.Forms.NumericUpDown
        Me.LabelAnalogueButtonTrim = New System.Windows.Forms.Label
        Me.ComboBoxButtons = New System.Windows.Forms.ComboBox
        Me.LabelOutputUnits2 = New System.Windows.Forms.Label
        Me.NumUpDownErrorSignal = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxOutErrorSignal = New System.Windows.Forms.ComboBox
        Me.LabeAnalogueErrorSignal = New System.Windows.Forms.Label
        Me.LabelLoadUnits = New System.Windows.Forms.Label
        Me.NumUpDownOutputLoad = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxOptComp = New System.Windows.Forms.CheckBox
        Me.LabelAnalogueFall = New System.Windows.Forms.Label
        Me.NumUpDownDampFall = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownDampRise = New System.Windows.Forms.NumericUpDown
        Me.LabelAnalogueOutput = New System.Windows.Forms.Label
        Me.LabelProcessUnits2 = New System.Windows.Forms.Label
        Me.LabelOutputUnit1 = New System.Windows.Forms.Label
        Me.LabelAnalogueRangeTo = New System.Windows.Forms.Label
        Me.LabelAnalogueProcess = New System.Windows.Forms.Label
        Me.ComboBoxAnaOutType = New System.Windows.Forms.ComboBox
        Me.LabelAnalogueOutputs = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PanelMonitor = New System.Windows.Forms.Panel
        Me.LabelRate = New System.Windows.Forms.Label
        Me.NumUpDownScanRate = New System.Windows.Forms.NumericUpDown
        Me.LabelMonitor = New System.Windows.Forms.Label
        Me.ButtonScreen = New System.Windows.Forms.Button
        Me.ButtonHalt = New System.Windows.Forms.Button
        Me.LabelColdJunction = New System.Windows.Forms.Label
        Me.Cold_Junction = New System.Windows.Forms.Label
        Me.LabelProcessVariable = New System.Windows.Forms.Label
        Me.Process = New System.Windows.Forms.Label
        Me.OutputSignal = New System.Windows.Forms.Label
        Me.elec_value = New System.Windows.Forms.Label
        Me.LabelOutputSignal = New System.Windows.Forms.Label
        Me.LabelElectricalValue = New System.Windows.Forms.Label
        Me.LabelData = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonHome = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonReadProcess = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWorkingSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWorkingLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel
        Me.Calibration = New System.Windows.Forms.ToolStripButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.ComboBoxTcSelect = New System.Windows.Forms.ComboBox
        Me.ComboBoxRtdSelect = New System.Windows.Forms.ComboBox
        Me.ComboBoxSample = New System.Windows.Forms.ComboBox
        Me.CheckBoxProcessType = New System.Windows.Forms.ComboBox
        Me.ComboBoxInputType = New System.Windows.Forms.ComboBox
        Me.LabelSampleRate = New System.Windows.Forms.Label
        Me.LabelSensor = New System.Windows.Forms.Label
        Me.LabelInputType = New System.Windows.Forms.Label
        Me.ComboBoxInputUnits = New System.Windows.Forms.ComboBox
        Me.LabelUnits = New System.Windows.Forms.Label
        Me.PanelProcessScale = New System.Windows.Forms.Panel
        Me.NumUpDownHighProcess = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownLowProcess = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownHighSignal = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownLowSignal = New System.Windows.Forms.NumericUpDown
        Me.LabelProcessUnits1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelProcessUnits = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelInputProcessrange = New System.Windows.Forms.Panel
        Me.LabelTempRangeTo = New System.Windows.Forms.Label
        Me.TextBoxTemperatureHigh = New System.Windows.Forms.TextBox
        Me.TextBoxTemperatureLow = New System.Windows.Forms.TextBox
        Me.LabelTemperatureRange = New System.Windows.Forms.Label
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.PanelCal = New System.Windows.Forms.Panel
        Me.ExitCal = New System.Windows.Forms.Button
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.ButtonCAL200mV = New System.Windows.Forms.Button
        Me.txtCal200mV = New System.Windows.Forms.TextBox
        Me.ButtonCal0mV = New System.Windows.Forms.Button
        Me.txtCal0mV = New System.Windows.Forms.TextBox
        Me.txtCal50mV = New System.Windows.Forms.TextBox
        Me.ButtonCal50mV = New System.Windows.Forms.Button
        Me.txtCalW = New System.Windows.Forms.TextBox
        Me.txtCal300R = New System.Windows.Forms.TextBox
        Me.txtCal100R = New System.Windows.Forms.TextBox
        Me.ButtonCalW = New System.Windows.Forms.Button
        Me.ButtonCHECK_50mV = New System.Windows.Forms.Button
        Me.ButtonCal300R = New System.Windows.Forms.Button
        Me.ButtonCal100R = New System.Windows.Forms.Button
        Me.LabelInputCalibration = New System.Windows.Forms.Label
        Me.txtCal10V = New System.Windows.Forms.TextBox
        Me.txt1VCal = New System.Windows.Forms.TextBox
        Me.txtCal20mA = New System.Windows.Forms.TextBox
        Me.txtCal0mA = New System.Windows.Forms.TextBox
        Me.ButtonCal10V = New System.Windows.Forms.Button
        Me.ButtonCal1V = New System.Windows.Forms.Button
        Me.ButtonCal20mA = New System.Windows.Forms.Button
        Me.ButtonCal0mA = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.LabelOutputCalibration = New System.Windows.Forms.Label
        Me.txtCalSample = New System.Windows.Forms.TextBox
        Me.ButtonPreset10V = New System.Windows.Forms.Button
        Me.ButtonPreset20mA = New System.Windows.Forms.Button
        Me.TxtCalOutput10V = New System.Windows.Forms.TextBox
        Me.ButtonPreset4mA = New System.Windows.Forms.Button
        Me.TxtCalOutput20mA = New System.Windows.Forms.TextBox
        Me.TxtCalOutput4mA = New System.Windows.Forms.TextBox
        Me.ButtonCalOut10V = New System.Windows.Forms.Button
        Me.ButtonCalOut20mA = New System.Windows.Forms.Button
        Me.ButtonCalOut4mA = New System.Windows.Forms.Button
        Me.cmdReadCal = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumUpDownDelayOff2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDelayOff1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDelayOn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDelayOn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDeadBand2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDeadBand1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownSetpoint2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownSetpoint1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NumUpDownProcessOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownProcessOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownHighSignalOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownLowSignalOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownOutputLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDampFall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDampRise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.NumUpDownScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanelProcessScale.SuspendLayout()
        CType(Me.NumUpDownHighProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownLowProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownHighSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLowSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInputProcessrange.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'TextBoxTag
        '
        Me.TextBoxTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTag.Location = New System.Drawing.Point(93, 209)
        Me.TextBoxTag.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTag.Name = "TextBoxTag"
        Me.TextBoxTag.Size = New System.Drawing.Size(253, 22)
        Me.TextBoxTag.TabIndex = 159
        Me.TextBoxTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ComboBoxTripAction2)
        Me.Panel1.Controls.Add(Me.ComboBoxTripAction1)
        Me.Panel1.Controls.Add(Me.LabelRelayAction)
        Me.Panel1.Controls.Add(Me.NumUpDownDelayOff2)
        Me.Panel1.Controls.Add(Me.NumUpDownDelayOff1)
        Me.Panel1.Controls.Add(Me.NumUpDownDelayOn2)
        Me.Panel1.Controls.Add(Me.NumUpDownDelayOn1)
        Me.Panel1.Controls.Add(Me.LabelProcessUnits3)
        Me.Panel1.Controls.Add(Me.NumUpDownDeadBand2)
        Me.Panel1.Controls.Add(Me.NumUpDownDeadBand1)
        Me.Panel1.Controls.Add(Me.NumUpDownSetpoint2)
        Me.Panel1.Controls.Add(Me.NumUpDownSetpoint1)
        Me.Panel1.Controls.Add(Me.LabelRelayOff)
        Me.Panel1.Controls.Add(Me.LabelRelayOn)
        Me.Panel1.Controls.Add(Me.LabelRelayDelay)
        Me.Panel1.Controls.Add(Me.LabelRelayDeadBand)
        Me.Panel1.Controls.Add(Me.LabelRelay2)
        Me.Panel1.Controls.Add(Me.LabelRelaySetpoint)
        Me.Panel1.Controls.Add(Me.LabelRelay1)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(404, 300)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 202)
        Me.Panel1.TabIndex = 182
        '
        'ComboBoxTripAction2
        '
        Me.ComboBoxTripAction2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTripAction2.FormattingEnabled = True
        Me.ComboBoxTripAction2.Items.AddRange(New Object() {"Hi_Alrm", "Hi_Ctrl", "Lo_Alrm", "Lo_Ctrl", "Off"})
        Me.ComboBoxTripAction2.Location = New System.Drawing.Point(225, 25)
        Me.ComboBoxTripAction2.Name = "ComboBoxTripAction2"
        Me.ComboBoxTripAction2.Size = New System.Drawing.Size(112, 24)
        Me.ComboBoxTripAction2.TabIndex = 227
        '
        'ComboBoxTripAction1
        '
        Me.ComboBoxTripAction1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTripAction1.FormattingEnabled = True
        Me.ComboBoxTripAction1.Items.AddRange(New Object() {"Hi_Alrm", "Hi_Ctrl", "Lo_Alrm", "Lo_Ctrl", "Off"})
        Me.ComboBoxTripAction1.Location = New System.Drawing.Point(99, 26)
        Me.ComboBoxTripAction1.Name = "ComboBoxTripAction1"
        Me.ComboBoxTripAction1.Size = New System.Drawing.Size(112, 24)
        Me.ComboBoxTripAction1.TabIndex = 226
        '
        'LabelRelayAction
        '
        Me.LabelRelayAction.Location = New System.Drawing.Point(14, 32)
        Me.LabelRelayAction.Name = "LabelRelayAction"
        Me.LabelRelayAction.Size = New System.Drawing.Size(51, 16)
        Me.LabelRelayAction.TabIndex = 225
        Me.LabelRelayAction.Text = "Action"
        '
        'NumUpDownDelayOff2
        '
        Me.NumUpDownDelayOff2.Location = New System.Drawing.Point(226, 164)
        Me.NumUpDownDelayOff2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDelayOff2.Name = "NumUpDownDelayOff2"
        Me.NumUpDownDelayOff2.Size = New System.Drawing.Size(67, 22)
        Me.NumUpDownDelayOff2.TabIndex = 224
        '
        'NumUpDownDelayOff1
        '
        Me.NumUpDownDelayOff1.Location = New System.Drawing.Point(99, 164)
        Me.NumUpDownDelayOff1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDelayOff1.Name = "NumUpDownDelayOff1"
        Me.NumUpDownDelayOff1.Size = New System.Drawing.Size(67, 22)
        Me.NumUpDownDelayOff1.TabIndex = 223
        '
        'NumUpDownDelayOn2
        '
        Me.NumUpDownDelayOn2.Location = New System.Drawing.Point(226, 138)
        Me.NumUpDownDelayOn2.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDelayOn2.Name = "NumUpDownDelayOn2"
        Me.NumUpDownDelayOn2.Size = New System.Drawing.Size(67, 22)
        Me.NumUpDownDelayOn2.TabIndex = 222
        '
        'NumUpDownDelayOn1
        '
        Me.NumUpDownDelayOn1.Location = New System.Drawing.Point(99, 136)
        Me.NumUpDownDelayOn1.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDelayOn1.Name = "NumUpDownDelayOn1"
        Me.NumUpDownDelayOn1.Size = New System.Drawing.Size(67, 22)
        Me.NumUpDownDelayOn1.TabIndex = 221
        '
        'LabelProcessUnits3
        '
        Me.LabelProcessUnits3.Location = New System.Drawing.Point(308, 85)
        Me.LabelProcessUnits3.Name = "LabelProcessUnits3"
        Me.LabelProcessUnits3.Size = New System.Drawing.Size(40, 16)
        Me.LabelProcessUnits3.TabIndex = 220
        Me.LabelProcessUnits3.Text = "????"
        '
        'NumUpDownDeadBand2
        '
        Me.NumUpDownDeadBand2.DecimalPlaces = 1
        Me.NumUpDownDeadBand2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownDeadBand2.Location = New System.Drawing.Point(226, 83)
        Me.NumUpDownDeadBand2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumUpDownDeadBand2.Name = "NumUpDownDeadBand2"
        Me.NumUpDownDeadBand2.Size = New System.Drawing.Size(71, 22)
        Me.NumUpDownDeadBand2.TabIndex = 198
        '
        'NumUpDownDeadBand1
        '
        Me.NumUpDownDeadBand1.DecimalPlaces = 1
        Me.NumUpDownDeadBand1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownDeadBand1.Location = New System.Drawing.Point(99, 83)
        Me.NumUpDownDeadBand1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumUpDownDeadBand1.Name = "NumUpDownDeadBand1"
        Me.NumUpDownDeadBand1.Size = New System.Drawing.Size(67, 22)
        Me.NumUpDownDeadBand1.TabIndex = 197
        '
        'NumUpDownSetpoint2
        '
        Me.NumUpDownSetpoint2.DecimalPlaces = 1
        Me.NumUpDownSetpoint2.Location = New System.Drawing.Point(225, 55)
        Me.NumUpDownSetpoint2.Name = "NumUpDownSetpoint2"
        Me.NumUpDownSetpoint2.Size = New System.Drawing.Size(113, 22)
        Me.NumUpDownSetpoint2.TabIndex = 196
        '
        'NumUpDownSetpoint1
        '
        Me.NumUpDownSetpoint1.DecimalPlaces = 1
        Me.NumUpDownSetpoint1.Location = New System.Drawing.Point(99, 56)
        Me.NumUpDownSetpoint1.Name = "NumUpDownSetpoint1"
        Me.NumUpDownSetpoint1.Size = New System.Drawing.Size(112, 22)
        Me.NumUpDownSetpoint1.TabIndex = 195
        '
        'LabelRelayOff
        '
        Me.LabelRelayOff.Location = New System.Drawing.Point(14, 170)
        Me.LabelRelayOff.Name = "LabelRelayOff"
        Me.LabelRelayOff.Size = New System.Drawing.Size(27, 16)
        Me.LabelRelayOff.TabIndex = 194
        Me.LabelRelayOff.Text = "Off"
        '
        'LabelRelayOn
        '
        Me.LabelRelayOn.Location = New System.Drawing.Point(14, 144)
        Me.LabelRelayOn.Name = "LabelRelayOn"
        Me.LabelRelayOn.Size = New System.Drawing.Size(27, 16)
        Me.LabelRelayOn.TabIndex = 193
        Me.LabelRelayOn.Text = "On"
        '
        'LabelRelayDelay
        '
        Me.LabelRelayDelay.Location = New System.Drawing.Point(14, 114)
        Me.LabelRelayDelay.Name = "LabelRelayDelay"
        Me.LabelRelayDelay.Size = New System.Drawing.Size(290, 19)
        Me.LabelRelayDelay.TabIndex = 192
        Me.LabelRelayDelay.Text = "Relay Delay (in Seconds)"
        '
        'LabelRelayDeadBand
        '
        Me.LabelRelayDeadBand.Location = New System.Drawing.Point(14, 89)
        Me.LabelRelayDeadBand.Name = "LabelRelayDeadBand"
        Me.LabelRelayDeadBand.Size = New System.Drawing.Size(86, 16)
        Me.LabelRelayDeadBand.TabIndex = 191
        Me.LabelRelayDeadBand.Text = "Dead Band"
        '
        'LabelRelay2
        '
        Me.LabelRelay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRelay2.Location = New System.Drawing.Point(223, 8)
        Me.LabelRelay2.Name = "LabelRelay2"
        Me.LabelRelay2.Size = New System.Drawing.Size(70, 16)
        Me.LabelRelay2.TabIndex = 190
        Me.LabelRelay2.Text = "Relay  2"
        '
        'LabelRelaySetpoint
        '
        Me.LabelRelaySetpoint.Location = New System.Drawing.Point(14, 62)
        Me.LabelRelaySetpoint.Name = "LabelRelaySetpoint"
        Me.LabelRelaySetpoint.Size = New System.Drawing.Size(65, 16)
        Me.LabelRelaySetpoint.TabIndex = 189
        Me.LabelRelaySetpoint.Text = "Setpoint"
        '
        'LabelRelay1
        '
        Me.LabelRelay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRelay1.Location = New System.Drawing.Point(96, 8)
        Me.LabelRelay1.Name = "LabelRelay1"
        Me.LabelRelay1.Size = New System.Drawing.Size(70, 16)
        Me.LabelRelay1.TabIndex = 188
        Me.LabelRelay1.Text = "Relay  1"
        '
        'LabelTagNumber
        '
        Me.LabelTagNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTagNumber.Location = New System.Drawing.Point(27, 212)
        Me.LabelTagNumber.Name = "LabelTagNumber"
        Me.LabelTagNumber.Size = New System.Drawing.Size(60, 16)
        Me.LabelTagNumber.TabIndex = 184
        Me.LabelTagNumber.Text = "Tag No"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelUserTrimApplied)
        Me.Panel2.Controls.Add(Me.NumUpDownProcessOutHigh)
        Me.Panel2.Controls.Add(Me.NumUpDownProcessOutLow)
        Me.Panel2.Controls.Add(Me.NumUpDownHighSignalOut)
        Me.Panel2.Controls.Add(Me.NumUpDownLowSignalOut)
        Me.Panel2.Controls.Add(Me.LabelAnalogueButtonTrim)
        Me.Panel2.Controls.Add(Me.ComboBoxButtons)
        Me.Panel2.Controls.Add(Me.LabelOutputUnits2)
        Me.Panel2.Controls.Add(Me.NumUpDownErrorSignal)
        Me.Panel2.Controls.Add(Me.ComboBoxOutErrorSignal)
        Me.Panel2.Controls.Add(Me.LabeAnalogueErrorSignal)
        Me.Panel2.Controls.Add(Me.LabelLoadUnits)
        Me.Panel2.Controls.Add(Me.NumUpDownOutputLoad)
        Me.Panel2.Controls.Add(Me.CheckBoxOptComp)
        Me.Panel2.Controls.Add(Me.LabelAnalogueFall)
        Me.Panel2.Controls.Add(Me.NumUpDownDampFall)
        Me.Panel2.Controls.Add(Me.NumUpDownDampRise)
        Me.Panel2.Controls.Add(Me.LabelAnalogueOutput)
        Me.Panel2.Controls.Add(Me.LabelProcessUnits2)
        Me.Panel2.Controls.Add(Me.LabelOutputUnit1)
        Me.Panel2.Controls.Add(Me.LabelAnalogueRangeTo)
        Me.Panel2.Controls.Add(Me.LabelAnalogueProcess)
        Me.Panel2.Controls.Add(Me.ComboBoxAnaOutType)
        Me.Panel2.Controls.Add(Me.LabelAnalogueOutputs)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(404, 43)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(356, 249)
        Me.Panel2.TabIndex = 183
        '
        'LabelUserTrimApplied
        '
        Me.LabelUserTrimApplied.ForeColor = System.Drawing.Color.Red
        Me.LabelUserTrimApplied.Location = New System.Drawing.Point(14, 228)
        Me.LabelUserTrimApplied.Name = "LabelUserTrimApplied"
        Me.LabelUserTrimApplied.Size = New System.Drawing.Size(134, 16)
        Me.LabelUserTrimApplied.TabIndex = 237
        Me.LabelUserTrimApplied.Text = "User Trim Applied"
        '
        'NumUpDownProcessOutHigh
        '
        Me.NumUpDownProcessOutHigh.DecimalPlaces = 2
        Me.NumUpDownProcessOutHigh.Location = New System.Drawing.Point(192, 73)
        Me.NumUpDownProcessOutHigh.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumUpDownProcessOutHigh.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumUpDownProcessOutHigh.Name = "NumUpDownProcessOutHigh"
        Me.NumUpDownProcessOutHigh.Size = New System.Drawing.Size(112, 22)
        Me.NumUpDownProcessOutHigh.TabIndex = 236
        '
        'NumUpDownProcessOutLow
        '
        Me.NumUpDownProcessOutLow.DecimalPlaces = 2
        Me.NumUpDownProcessOutLow.Location = New System.Drawing.Point(76, 73)
        Me.NumUpDownProcessOutLow.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumUpDownProcessOutLow.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumUpDownProcessOutLow.Name = "NumUpDownProcessOutLow"
        Me.NumUpDownProcessOutLow.Size = New System.Drawing.Size(110, 22)
        Me.NumUpDownProcessOutLow.TabIndex = 235
        '
        'NumUpDownHighSignalOut
        '
        Me.NumUpDownHighSignalOut.DecimalPlaces = 3
        Me.NumUpDownHighSignalOut.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownHighSignalOut.Location = New System.Drawing.Point(226, 40)
        Me.NumUpDownHighSignalOut.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.NumUpDownHighSignalOut.Name = "NumUpDownHighSignalOut"
        Me.NumUpDownHighSignalOut.Size = New System.Drawing.Size(78, 22)
        Me.NumUpDownHighSignalOut.TabIndex = 234
        '
        'NumUpDownLowSignalOut
        '
        Me.NumUpDownLowSignalOut.DecimalPlaces = 3
        Me.NumUpDownLowSignalOut.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownLowSignalOut.Location = New System.Drawing.Point(136, 40)
        Me.NumUpDownLowSignalOut.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.NumUpDownLowSignalOut.Name = "NumUpDownLowSignalOut"
        Me.NumUpDownLowSignalOut.Size = New System.Drawing.Size(66, 22)
        Me.NumUpDownLowSignalOut.TabIndex = 233
        '
        'LabelAnalogueButtonTrim
        '
        Me.LabelAnalogueButtonTrim.Location = New System.Drawing.Point(14, 212)
        Me.LabelAnalogueButtonTrim.Name = "LabelAnalogueButtonTrim"
        Me.LabelAnalogueButtonTrim.Size = New System.Drawing.Size(90, 16)
        Me.LabelAnalogueButtonTrim.TabIndex = 232
        Me.LabelAnalogueButtonTrim.Text = "Button Trim "
        '
        'ComboBoxButtons
        '
        Me.ComboBoxButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxButtons.FormattingEnabled = True
        Me.ComboBoxButtons.Items.AddRange(New Object() {"Off (lock)", "Trim", "Configure"})
        Me.ComboBoxButtons.Location = New System.Drawing.Point(211, 215)
        Me.ComboBoxButtons.Name = "ComboBoxButtons"
        Me.ComboBoxButtons.Size = New System.Drawing.Size(127, 24)
        Me.ComboBoxButtons.TabIndex = 231
        '
        'LabelOutputUnits2
        '
        Me.LabelOutputUnits2.AutoSize = True
        Me.LabelOutputUnits2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOutputUnits2.Location = New System.Drawing.Point(308, 185)
        Me.LabelOutputUnits2.Name = "LabelOutputUnits2"
        Me.LabelOutputUnits2.Size = New System.Drawing.Size(30, 16)
        Me.LabelOutputUnits2.TabIndex = 230
        Me.LabelOutputUnits2.Text = "mA"
        '
        'NumUpDownErrorSignal
        '
        Me.NumUpDownErrorSignal.DecimalPlaces = 3
        Me.NumUpDownErrorSignal.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownErrorSignal.Location = New System.Drawing.Point(211, 183)
        Me.NumUpDownErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.NumUpDownErrorSignal.Name = "NumUpDownErrorSignal"
        Me.NumUpDownErrorSignal.Size = New System.Drawing.Size(82, 22)
        Me.NumUpDownErrorSignal.TabIndex = 229
        '
        'ComboBoxOutErrorSignal
        '
        Me.ComboBoxOutErrorSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutErrorSignal.FormattingEnabled = True
        Me.ComboBoxOutErrorSignal.Items.AddRange(New Object() {"Up", "Down ", "User"})
        Me.ComboBoxOutErrorSignal.Location = New System.Drawing.Point(114, 181)
        Me.ComboBoxOutErrorSignal.Name = "ComboBoxOutErrorSignal"
        Me.ComboBoxOutErrorSignal.Size = New System.Drawing.Size(88, 24)
        Me.ComboBoxOutErrorSignal.TabIndex = 228
        '
        'LabeAnalogueErrorSignal
        '
        Me.LabeAnalogueErrorSignal.AutoSize = True
        Me.LabeAnalogueErrorSignal.Location = New System.Drawing.Point(14, 184)
        Me.LabeAnalogueErrorSignal.Name = "LabeAnalogueErrorSignal"
        Me.LabeAnalogueErrorSignal.Size = New System.Drawing.Size(94, 16)
        Me.LabeAnalogueErrorSignal.TabIndex = 227
        Me.LabeAnalogueErrorSignal.Text = "Error Signal "
        '
        'LabelLoadUnits
        '
        Me.LabelLoadUnits.Location = New System.Drawing.Point(310, 149)
        Me.LabelLoadUnits.Name = "LabelLoadUnits"
        Me.LabelLoadUnits.Size = New System.Drawing.Size(38, 16)
        Me.LabelLoadUnits.TabIndex = 226
        Me.LabelLoadUnits.Text = "KΩ"
        '
        'NumUpDownOutputLoad
        '
        Me.NumUpDownOutputLoad.Location = New System.Drawing.Point(207, 147)
        Me.NumUpDownOutputLoad.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumUpDownOutputLoad.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumUpDownOutputLoad.Name = "NumUpDownOutputLoad"
        Me.NumUpDownOutputLoad.Size = New System.Drawing.Size(90, 22)
        Me.NumUpDownOutputLoad.TabIndex = 225
        Me.NumUpDownOutputLoad.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'CheckBoxOptComp
        '
        Me.CheckBoxOptComp.Location = New System.Drawing.Point(12, 147)
        Me.CheckBoxOptComp.Name = "CheckBoxOptComp"
        Me.CheckBoxOptComp.Size = New System.Drawing.Size(190, 20)
        Me.CheckBoxOptComp.TabIndex = 224
        Me.CheckBoxOptComp.Text = "Load Correction >= 10 K"
        Me.CheckBoxOptComp.UseVisualStyleBackColor = True
        '
        'LabelAnalogueFall
        '
        Me.LabelAnalogueFall.Location = New System.Drawing.Point(222, 116)
        Me.LabelAnalogueFall.Name = "LabelAnalogueFall"
        Me.LabelAnalogueFall.Size = New System.Drawing.Size(44, 16)
        Me.LabelAnalogueFall.TabIndex = 223
        Me.LabelAnalogueFall.Text = "(Fall)"
        '
        'NumUpDownDampFall
        '
        Me.NumUpDownDampFall.Location = New System.Drawing.Point(272, 114)
        Me.NumUpDownDampFall.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDampFall.Name = "NumUpDownDampFall"
        Me.NumUpDownDampFall.Size = New System.Drawing.Size(66, 22)
        Me.NumUpDownDampFall.TabIndex = 222
        '
        'NumUpDownDampRise
        '
        Me.NumUpDownDampRise.Location = New System.Drawing.Point(136, 114)
        Me.NumUpDownDampRise.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumUpDownDampRise.Name = "NumUpDownDampRise"
        Me.NumUpDownDampRise.Size = New System.Drawing.Size(66, 22)
        Me.NumUpDownDampRise.TabIndex = 221
        '
        'LabelAnalogueOutput
        '
        Me.LabelAnalogueOutput.Location = New System.Drawing.Point(14, 116)
        Me.LabelAnalogueOutput.Name = "LabelAnalogueOutput"
        Me.LabelAnalogueOutput.Size = New System.Drawing.Size(116, 16)
        Me.LabelAnalogueOutput.TabIndex = 220
        Me.LabelAnalogueOutput.Text = "Damping (Rise)"
        '
        'LabelProcessUnits2
        '
        Me.LabelProcessUnits2.Location = New System.Drawing.Point(308, 78)
        Me.LabelProcessUnits2.Name = "LabelProcessUnits2"
        Me.LabelProcessUnits2.Size = New System.Drawing.Size(40, 16)
        Me.LabelProcessUnits2.TabIndex = 219
        Me.LabelProcessUnits2.Text = "????"
        '
        'LabelOutputUnit1
        '
        Me.LabelOutputUnit1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOutputUnit1.Location = New System.Drawing.Point(308, 41)
        Me.LabelOutputUnit1.Name = "LabelOutputUnit1"
        Me.LabelOutputUnit1.Size = New System.Drawing.Size(30, 16)
        Me.LabelOutputUnit1.TabIndex = 208
        Me.LabelOutputUnit1.Text = "mA"
        '
        'LabelAnalogueRangeTo
        '
        Me.LabelAnalogueRangeTo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnalogueRangeTo.Location = New System.Drawing.Point(204, 41)
        Me.LabelAnalogueRangeTo.Name = "LabelAnalogueRangeTo"
        Me.LabelAnalogueRangeTo.Size = New System.Drawing.Size(24, 16)
        Me.LabelAnalogueRangeTo.TabIndex = 207
        Me.LabelAnalogueRangeTo.Text = "to"
        '
        'LabelAnalogueProcess
        '
        Me.LabelAnalogueProcess.Location = New System.Drawing.Point(14, 75)
        Me.LabelAnalogueProcess.Name = "LabelAnalogueProcess"
        Me.LabelAnalogueProcess.Size = New System.Drawing.Size(69, 16)
        Me.LabelAnalogueProcess.TabIndex = 191
        Me.LabelAnalogueProcess.Text = "Process "
        '
        'ComboBoxAnaOutType
        '
        Me.ComboBoxAnaOutType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAnaOutType.FormattingEnabled = True
        Me.ComboBoxAnaOutType.Items.AddRange(New Object() {" 4 - 20 mA", " 0 - 20 mA", " User mA", " 0 - 10V", " User  V"})
        Me.ComboBoxAnaOutType.Location = New System.Drawing.Point(10, 38)
        Me.ComboBoxAnaOutType.Name = "ComboBoxAnaOutType"
        Me.ComboBoxAnaOutType.Size = New System.Drawing.Size(118, 24)
        Me.ComboBoxAnaOutType.TabIndex = 190
        '
        'LabelAnalogueOutputs
        '
        Me.LabelAnalogueOutputs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnalogueOutputs.Location = New System.Drawing.Point(7, 8)
        Me.LabelAnalogueOutputs.Name = "LabelAnalogueOutputs"
        Me.LabelAnalogueOutputs.Size = New System.Drawing.Size(171, 16)
        Me.LabelAnalogueOutputs.TabIndex = 189
        Me.LabelAnalogueOutputs.Text = "ANALOGUE  OUTPUTS"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.LabelColdJunction)
        Me.Panel3.Controls.Add(Me.Cold_Junction)
        Me.Panel3.Controls.Add(Me.LabelProcessVariable)
        Me.Panel3.Controls.Add(Me.Process)
        Me.Panel3.Controls.Add(Me.OutputSignal)
        Me.Panel3.Controls.Add(Me.elec_value)
        Me.Panel3.Controls.Add(Me.LabelOutputSignal)
        Me.Panel3.Controls.Add(Me.LabelElectricalValue)
        Me.Panel3.Controls.Add(Me.LabelData)
        Me.Panel3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(766, 43)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(125, 459)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.LabelRate)
        Me.PanelMonitor.Controls.Add(Me.NumUpDownScanRate)
        Me.PanelMonitor.Controls.Add(Me.LabelMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(3, 350)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(116, 100)
        Me.PanelMonitor.TabIndex = 157
        '
        'LabelRate
        '
        Me.LabelRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRate.Location = New System.Drawing.Point(8, 49)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(87, 16)
        Me.LabelRate.TabIndex = 156
        Me.LabelRate.Text = "Rate (mins)"
        Me.LabelRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumUpDownScanRate
        '
        Me.NumUpDownScanRate.DecimalPlaces = 1
        Me.NumUpDownScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDownScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownScanRate.Location = New System.Drawing.Point(11, 68)
        Me.NumUpDownScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumUpDownScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownScanRate.Name = "NumUpDownScanRate"
        Me.NumUpDownScanRate.Size = New System.Drawing.Size(69, 21)
        Me.NumUpDownScanRate.TabIndex = 155
        Me.NumUpDownScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'LabelMonitor
        '
        Me.LabelMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMonitor.Location = New System.Drawing.Point(3, 2)
        Me.LabelMonitor.Name = "LabelMonitor"
        Me.LabelMonitor.Size = New System.Drawing.Size(105, 28)
        Me.LabelMonitor.TabIndex = 152
        Me.LabelMonitor.Text = "Record"
        Me.LabelMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(86, 70)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(25, 22)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(86, 69)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(25, 24)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'LabelColdJunction
        '
        Me.LabelColdJunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelColdJunction.Location = New System.Drawing.Point(6, 233)
        Me.LabelColdJunction.Name = "LabelColdJunction"
        Me.LabelColdJunction.Size = New System.Drawing.Size(94, 15)
        Me.LabelColdJunction.TabIndex = 151
        Me.LabelColdJunction.Text = "Cold Junction"
        '
        'Cold_Junction
        '
        Me.Cold_Junction.BackColor = System.Drawing.Color.Black
        Me.Cold_Junction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cold_Junction.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cold_Junction.ForeColor = System.Drawing.Color.SpringGreen
        Me.Cold_Junction.Location = New System.Drawing.Point(8, 251)
        Me.Cold_Junction.Name = "Cold_Junction"
        Me.Cold_Junction.Size = New System.Drawing.Size(110, 30)
        Me.Cold_Junction.TabIndex = 150
        Me.Cold_Junction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelProcessVariable
        '
        Me.LabelProcessVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProcessVariable.Location = New System.Drawing.Point(3, 105)
        Me.LabelProcessVariable.Name = "LabelProcessVariable"
        Me.LabelProcessVariable.Size = New System.Drawing.Size(115, 15)
        Me.LabelProcessVariable.TabIndex = 149
        Me.LabelProcessVariable.Text = "Process Variable"
        '
        'Process
        '
        Me.Process.BackColor = System.Drawing.Color.Black
        Me.Process.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Process.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Process.ForeColor = System.Drawing.Color.SpringGreen
        Me.Process.Location = New System.Drawing.Point(8, 120)
        Me.Process.Name = "Process"
        Me.Process.Size = New System.Drawing.Size(110, 30)
        Me.Process.TabIndex = 148
        Me.Process.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutputSignal
        '
        Me.OutputSignal.BackColor = System.Drawing.Color.Black
        Me.OutputSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutputSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputSignal.ForeColor = System.Drawing.Color.SpringGreen
        Me.OutputSignal.Location = New System.Drawing.Point(8, 180)
        Me.OutputSignal.Name = "OutputSignal"
        Me.OutputSignal.Size = New System.Drawing.Size(110, 30)
        Me.OutputSignal.TabIndex = 147
        Me.OutputSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'elec_value
        '
        Me.elec_value.BackColor = System.Drawing.Color.Black
        Me.elec_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.elec_value.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elec_value.ForeColor = System.Drawing.Color.SpringGreen
        Me.elec_value.Location = New System.Drawing.Point(8, 60)
        Me.elec_value.Name = "elec_value"
        Me.elec_value.Size = New System.Drawing.Size(110, 30)
        Me.elec_value.TabIndex = 146
        Me.elec_value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelOutputSignal
        '
        Me.LabelOutputSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOutputSignal.Location = New System.Drawing.Point(5, 165)
        Me.LabelOutputSignal.Name = "LabelOutputSignal"
        Me.LabelOutputSignal.Size = New System.Drawing.Size(94, 15)
        Me.LabelOutputSignal.TabIndex = 4
        Me.LabelOutputSignal.Text = "Output Signal"
        '
        'LabelElectricalValue
        '
        Me.LabelElectricalValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElectricalValue.Location = New System.Drawing.Point(3, 45)
        Me.LabelElectricalValue.Name = "LabelElectricalValue"
        Me.LabelElectricalValue.Size = New System.Drawing.Size(107, 15)
        Me.LabelElectricalValue.TabIndex = 3
        Me.LabelElectricalValue.Text = "Electrical Value"
        '
        'LabelData
        '
        Me.LabelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelData.Location = New System.Drawing.Point(3, 9)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(53, 15)
        Me.LabelData.TabIndex = 1
        Me.LabelData.Text = "DATA 1"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonHome, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad, Me.ToolStripButtonReadProcess, Me.ToolStripSeparator6, Me.ToolStripSeparator2, Me.ToolStripButtonWorkingSave, Me.ToolStripSeparator8, Me.ToolStripButtonWorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator7, Me.ToolStripButtonHelp, Me.ToolStripSeparator9, Me.ToolStripWarning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(895, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonHome
        '
        Me.ToolStripButtonHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHome.Image = My.Resources.Resources.power26
        Me.ToolStripButtonHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHome.Name = "ToolStripButtonHome"
        Me.ToolStripButtonHome.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonHome.Text = "ToolStripButton1"
        Me.ToolStripButtonHome.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve co" & _
            "nfiguration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current co" & _
            "nfiguration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load tempora" & _
            "rily saved configuration."
        '
        'ToolStripButtonReadProcess
        '
        Me.ToolStripButtonReadProcess.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonReadProcess.Image = My.Resources.Resources.teacherreading
        Me.ToolStripButtonReadProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReadProcess.Name = "ToolStripButtonReadProcess"
        Me.ToolStripButtonReadProcess.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonReadProcess.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWorkingSave
        '
        Me.ToolStripButtonWorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWorkingSave.Name = "ToolStripButtonWorkingSave"
        Me.ToolStripButtonWorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButtonWorkingSave.Text = "M+"
        Me.ToolStripButtonWorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the co" & _
            "nfiguration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWorkingLoad
        '
        Me.ToolStripButtonWorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWorkingLoad.Name = "ToolStripButtonWorkingLoad"
        Me.ToolStripButtonWorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWorkingLoad.Text = "M"
        Me.ToolStripButtonWorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load tempora" & _
            "rily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process da" & _
            "ta at an adjustable rate."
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
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PD" & _
            "F document which contains the instructions."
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
        Me.ToolStripWarning.ToolTipText = "Sync Device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is " & _
            "out of sync."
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
        Me.Panel7.Controls.Add(Me.ComboBoxTcSelect)
        Me.Panel7.Controls.Add(Me.ComboBoxRtdSelect)
        Me.Panel7.Controls.Add(Me.ComboBoxSample)
        Me.Panel7.Controls.Add(Me.CheckBoxProcessType)
        Me.Panel7.Controls.Add(Me.ComboBoxInputType)
        Me.Panel7.Controls.Add(Me.LabelSampleRate)
        Me.Panel7.Controls.Add(Me.LabelSensor)
        Me.Panel7.Controls.Add(Me.TextBoxTag)
        Me.Panel7.Controls.Add(Me.LabelInputType)
        Me.Panel7.Controls.Add(Me.LabelTagNumber)
        Me.Panel7.Location = New System.Drawing.Point(20, 43)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(378, 249)
        Me.Panel7.TabIndex = 193
        '
        'ComboBoxTcSelect
        '
        Me.ComboBoxTcSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTcSelect.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTcSelect.FormattingEnabled = True
        Me.ComboBoxTcSelect.Items.AddRange(New Object() {" K", " T", " J", " N", " E", " R", " S", " L", " B", " C (W5)", " D (W3)", " G(W)", " U"})
        Me.ComboBoxTcSelect.Location = New System.Drawing.Point(221, 78)
        Me.ComboBoxTcSelect.Name = "ComboBoxTcSelect"
        Me.ComboBoxTcSelect.Size = New System.Drawing.Size(124, 26)
        Me.ComboBoxTcSelect.TabIndex = 190
        '
        'ComboBoxRtdSelect
        '
        Me.ComboBoxRtdSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRtdSelect.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxRtdSelect.FormattingEnabled = True
        Me.ComboBoxRtdSelect.Items.AddRange(New Object() {" P100_003851 IEC", " P100_00391 IPTS 68", " P100_00392 IPTS68", " P100_00393 ITS-90", " Ni100  DIN", " Ni120  Nickel A", " Cu100"})
        Me.ComboBoxRtdSelect.Location = New System.Drawing.Point(141, 78)
        Me.ComboBoxRtdSelect.Name = "ComboBoxRtdSelect"
        Me.ComboBoxRtdSelect.Size = New System.Drawing.Size(204, 26)
        Me.ComboBoxRtdSelect.TabIndex = 189
        '
        'ComboBoxSample
        '
        Me.ComboBoxSample.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSample.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSample.FormattingEnabled = True
        Me.ComboBoxSample.Items.AddRange(New Object() {"1000mS", "250mS", "100mS"})
        Me.ComboBoxSample.Location = New System.Drawing.Point(263, 117)
        Me.ComboBoxSample.Name = "ComboBoxSample"
        Me.ComboBoxSample.Size = New System.Drawing.Size(83, 26)
        Me.ComboBoxSample.TabIndex = 187
        '
        'CheckBoxProcessType
        '
        Me.CheckBoxProcessType.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxProcessType.FormattingEnabled = True
        Me.CheckBoxProcessType.Items.AddRange(New Object() {" ± 50 mV", "± 200 mV", "± 1  V", "± 10V", "± 30 mA ", "Slide Wire ", "Ohms"})
        Me.CheckBoxProcessType.Location = New System.Drawing.Point(231, 78)
        Me.CheckBoxProcessType.Name = "CheckBoxProcessType"
        Me.CheckBoxProcessType.Size = New System.Drawing.Size(114, 26)
        Me.CheckBoxProcessType.TabIndex = 186
        '
        'ComboBoxInputType
        '
        Me.ComboBoxInputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInputType.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInputType.FormattingEnabled = True
        Me.ComboBoxInputType.Items.AddRange(New Object() {"T/C", "RTD", "Process"})
        Me.ComboBoxInputType.Location = New System.Drawing.Point(263, 37)
        Me.ComboBoxInputType.Name = "ComboBoxInputType"
        Me.ComboBoxInputType.Size = New System.Drawing.Size(83, 26)
        Me.ComboBoxInputType.TabIndex = 185
        '
        'LabelSampleRate
        '
        Me.LabelSampleRate.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSampleRate.Location = New System.Drawing.Point(104, 127)
        Me.LabelSampleRate.Name = "LabelSampleRate"
        Me.LabelSampleRate.Size = New System.Drawing.Size(101, 16)
        Me.LabelSampleRate.TabIndex = 2
        Me.LabelSampleRate.Text = "Sample Rate"
        '
        'LabelSensor
        '
        Me.LabelSensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSensor.Location = New System.Drawing.Point(138, 40)
        Me.LabelSensor.Name = "LabelSensor"
        Me.LabelSensor.Size = New System.Drawing.Size(59, 16)
        Me.LabelSensor.TabIndex = 1
        Me.LabelSensor.Text = "Sensor"
        '
        'LabelInputType
        '
        Me.LabelInputType.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInputType.Location = New System.Drawing.Point(10, 9)
        Me.LabelInputType.Name = "LabelInputType"
        Me.LabelInputType.Size = New System.Drawing.Size(97, 16)
        Me.LabelInputType.TabIndex = 0
        Me.LabelInputType.Text = "INPUT TYPE"
        '
        'ComboBoxInputUnits
        '
        Me.ComboBoxInputUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInputUnits.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInputUnits.FormattingEnabled = True
        Me.ComboBoxInputUnits.Items.AddRange(New Object() {" °C", " °F", " K"})
        Me.ComboBoxInputUnits.Location = New System.Drawing.Point(275, 17)
        Me.ComboBoxInputUnits.Name = "ComboBoxInputUnits"
        Me.ComboBoxInputUnits.Size = New System.Drawing.Size(82, 26)
        Me.ComboBoxInputUnits.TabIndex = 188
        '
        'LabelUnits
        '
        Me.LabelUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUnits.Location = New System.Drawing.Point(218, 21)
        Me.LabelUnits.Name = "LabelUnits"
        Me.LabelUnits.Size = New System.Drawing.Size(46, 16)
        Me.LabelUnits.TabIndex = 3
        Me.LabelUnits.Text = "Units"
        '
        'PanelProcessScale
        '
        Me.PanelProcessScale.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelProcessScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProcessScale.Controls.Add(Me.NumUpDownHighProcess)
        Me.PanelProcessScale.Controls.Add(Me.NumUpDownLowProcess)
        Me.PanelProcessScale.Controls.Add(Me.NumUpDownHighSignal)
        Me.PanelProcessScale.Controls.Add(Me.NumericUpDownLowSignal)
        Me.PanelProcessScale.Controls.Add(Me.LabelProcessUnits1)
        Me.PanelProcessScale.Controls.Add(Me.Label15)
        Me.PanelProcessScale.Controls.Add(Me.Label14)
        Me.PanelProcessScale.Controls.Add(Me.Label13)
        Me.PanelProcessScale.Controls.Add(Me.Label11)
        Me.PanelProcessScale.Controls.Add(Me.LabelProcessUnits)
        Me.PanelProcessScale.Controls.Add(Me.Label8)
        Me.PanelProcessScale.Controls.Add(Me.Label3)
        Me.PanelProcessScale.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelProcessScale.Location = New System.Drawing.Point(20, 300)
        Me.PanelProcessScale.Name = "PanelProcessScale"
        Me.PanelProcessScale.Size = New System.Drawing.Size(378, 202)
        Me.PanelProcessScale.TabIndex = 195
        '
        'NumUpDownHighProcess
        '
        Me.NumUpDownHighProcess.DecimalPlaces = 2
        Me.NumUpDownHighProcess.Location = New System.Drawing.Point(221, 117)
        Me.NumUpDownHighProcess.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumUpDownHighProcess.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumUpDownHighProcess.Name = "NumUpDownHighProcess"
        Me.NumUpDownHighProcess.Size = New System.Drawing.Size(106, 23)
        Me.NumUpDownHighProcess.TabIndex = 222
        '
        'NumUpDownLowProcess
        '
        Me.NumUpDownLowProcess.DecimalPlaces = 2
        Me.NumUpDownLowProcess.Location = New System.Drawing.Point(221, 88)
        Me.NumUpDownLowProcess.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumUpDownLowProcess.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumUpDownLowProcess.Name = "NumUpDownLowProcess"
        Me.NumUpDownLowProcess.Size = New System.Drawing.Size(106, 23)
        Me.NumUpDownLowProcess.TabIndex = 221
        '
        'NumUpDownHighSignal
        '
        Me.NumUpDownHighSignal.DecimalPlaces = 3
        Me.NumUpDownHighSignal.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumUpDownHighSignal.Location = New System.Drawing.Point(96, 117)
        Me.NumUpDownHighSignal.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumUpDownHighSignal.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumUpDownHighSignal.Name = "NumUpDownHighSignal"
        Me.NumUpDownHighSignal.Size = New System.Drawing.Size(95, 23)
        Me.NumUpDownHighSignal.TabIndex = 220
        '
        'NumericUpDownLowSignal
        '
        Me.NumericUpDownLowSignal.DecimalPlaces = 3
        Me.NumericUpDownLowSignal.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownLowSignal.Location = New System.Drawing.Point(96, 87)
        Me.NumericUpDownLowSignal.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDownLowSignal.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDownLowSignal.Name = "NumericUpDownLowSignal"
        Me.NumericUpDownLowSignal.Size = New System.Drawing.Size(95, 23)
        Me.NumericUpDownLowSignal.TabIndex = 219
        '
        'LabelProcessUnits1
        '
        Me.LabelProcessUnits1.AutoSize = True
        Me.LabelProcessUnits1.Location = New System.Drawing.Point(333, 105)
        Me.LabelProcessUnits1.Name = "LabelProcessUnits1"
        Me.LabelProcessUnits1.Size = New System.Drawing.Size(40, 16)
        Me.LabelProcessUnits1.TabIndex = 218
        Me.LabelProcessUnits1.Text = "????"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(197, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 16)
        Me.Label15.TabIndex = 217
        Me.Label15.Text = "="
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(197, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 16)
        Me.Label14.TabIndex = 216
        Me.Label14.Text = "="
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 16)
        Me.Label13.TabIndex = 213
        Me.Label13.Text = "High Range"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 16)
        Me.Label11.TabIndex = 212
        Me.Label11.Text = "Low Range"
        '
        'LabelProcessUnits
        '
        Me.LabelProcessUnits.Location = New System.Drawing.Point(221, 57)
        Me.LabelProcessUnits.Name = "LabelProcessUnits"
        Me.LabelProcessUnits.Size = New System.Drawing.Size(90, 23)
        Me.LabelProcessUnits.TabIndex = 209
        Me.LabelProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(93, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "Process Units"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 16)
        Me.Label3.TabIndex = 207
        Me.Label3.Text = "SCALE PROCESS"
        '
        'PanelInputProcessrange
        '
        Me.PanelInputProcessrange.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelInputProcessrange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelInputProcessrange.Controls.Add(Me.LabelTempRangeTo)
        Me.PanelInputProcessrange.Controls.Add(Me.TextBoxTemperatureHigh)
        Me.PanelInputProcessrange.Controls.Add(Me.ComboBoxInputUnits)
        Me.PanelInputProcessrange.Controls.Add(Me.TextBoxTemperatureLow)
        Me.PanelInputProcessrange.Controls.Add(Me.LabelTemperatureRange)
        Me.PanelInputProcessrange.Controls.Add(Me.LabelUnits)
        Me.PanelInputProcessrange.Location = New System.Drawing.Point(20, 301)
        Me.PanelInputProcessrange.Name = "PanelInputProcessrange"
        Me.PanelInputProcessrange.Size = New System.Drawing.Size(378, 202)
        Me.PanelInputProcessrange.TabIndex = 196
        '
        'LabelTempRangeTo
        '
        Me.LabelTempRangeTo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTempRangeTo.Location = New System.Drawing.Point(197, 57)
        Me.LabelTempRangeTo.Name = "LabelTempRangeTo"
        Me.LabelTempRangeTo.Size = New System.Drawing.Size(24, 16)
        Me.LabelTempRangeTo.TabIndex = 211
        Me.LabelTempRangeTo.Text = "to"
        '
        'TextBoxTemperatureHigh
        '
        Me.TextBoxTemperatureHigh.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTemperatureHigh.Location = New System.Drawing.Point(243, 54)
        Me.TextBoxTemperatureHigh.Name = "TextBoxTemperatureHigh"
        Me.TextBoxTemperatureHigh.ReadOnly = True
        Me.TextBoxTemperatureHigh.Size = New System.Drawing.Size(114, 23)
        Me.TextBoxTemperatureHigh.TabIndex = 210
        Me.TextBoxTemperatureHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxTemperatureLow
        '
        Me.TextBoxTemperatureLow.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTemperatureLow.Location = New System.Drawing.Point(74, 53)
        Me.TextBoxTemperatureLow.Name = "TextBoxTemperatureLow"
        Me.TextBoxTemperatureLow.ReadOnly = True
        Me.TextBoxTemperatureLow.Size = New System.Drawing.Size(107, 23)
        Me.TextBoxTemperatureLow.TabIndex = 209
        Me.TextBoxTemperatureLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelTemperatureRange
        '
        Me.LabelTemperatureRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTemperatureRange.Location = New System.Drawing.Point(11, 11)
        Me.LabelTemperatureRange.Name = "LabelTemperatureRange"
        Me.LabelTemperatureRange.Size = New System.Drawing.Size(184, 16)
        Me.LabelTemperatureRange.TabIndex = 208
        Me.LabelTemperatureRange.Text = "TEMPERATURE RANGE "
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 1000
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel4)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(12, 509)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(879, 212)
        Me.PanelCal.TabIndex = 197
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(763, 112)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(761, 65)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 232
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.ButtonCAL200mV)
        Me.Panel4.Controls.Add(Me.txtCal200mV)
        Me.Panel4.Controls.Add(Me.ButtonCal0mV)
        Me.Panel4.Controls.Add(Me.txtCal0mV)
        Me.Panel4.Controls.Add(Me.txtCal50mV)
        Me.Panel4.Controls.Add(Me.ButtonCal50mV)
        Me.Panel4.Controls.Add(Me.txtCalW)
        Me.Panel4.Controls.Add(Me.txtCal300R)
        Me.Panel4.Controls.Add(Me.txtCal100R)
        Me.Panel4.Controls.Add(Me.ButtonCalW)
        Me.Panel4.Controls.Add(Me.ButtonCHECK_50mV)
        Me.Panel4.Controls.Add(Me.ButtonCal300R)
        Me.Panel4.Controls.Add(Me.ButtonCal100R)
        Me.Panel4.Controls.Add(Me.LabelInputCalibration)
        Me.Panel4.Controls.Add(Me.txtCal10V)
        Me.Panel4.Controls.Add(Me.txt1VCal)
        Me.Panel4.Controls.Add(Me.txtCal20mA)
        Me.Panel4.Controls.Add(Me.txtCal0mA)
        Me.Panel4.Controls.Add(Me.ButtonCal10V)
        Me.Panel4.Controls.Add(Me.ButtonCal1V)
        Me.Panel4.Controls.Add(Me.ButtonCal20mA)
        Me.Panel4.Controls.Add(Me.ButtonCal0mA)
        Me.Panel4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(8, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(426, 202)
        Me.Panel4.TabIndex = 231
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.SpringGreen
        Me.Label34.Location = New System.Drawing.Point(120, 125)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 23)
        Me.Label34.TabIndex = 147
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonCAL200mV
        '
        Me.ButtonCAL200mV.BackColor = System.Drawing.Color.Yellow
        Me.ButtonCAL200mV.Location = New System.Drawing.Point(8, 153)
        Me.ButtonCAL200mV.Name = "ButtonCAL200mV"
        Me.ButtonCAL200mV.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCAL200mV.TabIndex = 138
        Me.ButtonCAL200mV.Text = "CAL @ 200mV"
        Me.ButtonCAL200mV.UseVisualStyleBackColor = False
        '
        'txtCal200mV
        '
        Me.txtCal200mV.BackColor = System.Drawing.Color.White
        Me.txtCal200mV.Location = New System.Drawing.Point(120, 155)
        Me.txtCal200mV.Name = "txtCal200mV"
        Me.txtCal200mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal200mV.TabIndex = 137
        Me.txtCal200mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal0mV.Location = New System.Drawing.Point(8, 72)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal0mV.TabIndex = 136
        Me.ButtonCal0mV.Text = "CAL @ 0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0mV
        '
        Me.txtCal0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0mV.Location = New System.Drawing.Point(120, 74)
        Me.txtCal0mV.Name = "txtCal0mV"
        Me.txtCal0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mV.TabIndex = 135
        Me.txtCal0mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal50mV
        '
        Me.txtCal50mV.BackColor = System.Drawing.Color.White
        Me.txtCal50mV.Location = New System.Drawing.Point(120, 99)
        Me.txtCal50mV.Name = "txtCal50mV"
        Me.txtCal50mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal50mV.TabIndex = 134
        Me.txtCal50mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal50mV
        '
        Me.ButtonCal50mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mV.Location = New System.Drawing.Point(8, 99)
        Me.ButtonCal50mV.Name = "ButtonCal50mV"
        Me.ButtonCal50mV.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal50mV.TabIndex = 133
        Me.ButtonCal50mV.Text = "CAL @ 50mV"
        Me.ButtonCal50mV.UseVisualStyleBackColor = False
        '
        'txtCalW
        '
        Me.txtCalW.BackColor = System.Drawing.Color.White
        Me.txtCalW.Location = New System.Drawing.Point(336, 151)
        Me.txtCalW.Name = "txtCalW"
        Me.txtCalW.ReadOnly = True
        Me.txtCalW.Size = New System.Drawing.Size(71, 20)
        Me.txtCalW.TabIndex = 132
        Me.txtCalW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal300R
        '
        Me.txtCal300R.BackColor = System.Drawing.Color.White
        Me.txtCal300R.Location = New System.Drawing.Point(120, 35)
        Me.txtCal300R.Name = "txtCal300R"
        Me.txtCal300R.ReadOnly = True
        Me.txtCal300R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal300R.TabIndex = 130
        Me.txtCal300R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal100R
        '
        Me.txtCal100R.BackColor = System.Drawing.Color.White
        Me.txtCal100R.Location = New System.Drawing.Point(120, 8)
        Me.txtCal100R.Name = "txtCal100R"
        Me.txtCal100R.ReadOnly = True
        Me.txtCal100R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal100R.TabIndex = 129
        Me.txtCal100R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCalW
        '
        Me.ButtonCalW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalW.Location = New System.Drawing.Point(221, 151)
        Me.ButtonCalW.Name = "ButtonCalW"
        Me.ButtonCalW.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCalW.TabIndex = 128
        Me.ButtonCalW.Text = "CAL W"
        Me.ButtonCalW.UseVisualStyleBackColor = False
        '
        'ButtonCHECK_50mV
        '
        Me.ButtonCHECK_50mV.BackColor = System.Drawing.Color.White
        Me.ButtonCHECK_50mV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCHECK_50mV.Location = New System.Drawing.Point(8, 125)
        Me.ButtonCHECK_50mV.Name = "ButtonCHECK_50mV"
        Me.ButtonCHECK_50mV.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCHECK_50mV.TabIndex = 127
        Me.ButtonCHECK_50mV.Text = "Check -50mV"
        Me.ButtonCHECK_50mV.UseVisualStyleBackColor = False
        '
        'ButtonCal300R
        '
        Me.ButtonCal300R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal300R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal300R.Location = New System.Drawing.Point(8, 35)
        Me.ButtonCal300R.Name = "ButtonCal300R"
        Me.ButtonCal300R.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal300R.TabIndex = 126
        Me.ButtonCal300R.Text = "CAL @ 300R"
        Me.ButtonCal300R.UseVisualStyleBackColor = False
        '
        'ButtonCal100R
        '
        Me.ButtonCal100R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal100R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal100R.Location = New System.Drawing.Point(8, 7)
        Me.ButtonCal100R.Name = "ButtonCal100R"
        Me.ButtonCal100R.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal100R.TabIndex = 125
        Me.ButtonCal100R.Text = "CAL @ 100R"
        Me.ButtonCal100R.UseVisualStyleBackColor = False
        '
        'LabelInputCalibration
        '
        Me.LabelInputCalibration.AutoSize = True
        Me.LabelInputCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInputCalibration.Location = New System.Drawing.Point(247, 178)
        Me.LabelInputCalibration.Name = "LabelInputCalibration"
        Me.LabelInputCalibration.Size = New System.Drawing.Size(157, 16)
        Me.LabelInputCalibration.TabIndex = 120
        Me.LabelInputCalibration.Text = "INPUT CALIBRATION"
        '
        'txtCal10V
        '
        Me.txtCal10V.BackColor = System.Drawing.Color.White
        Me.txtCal10V.Location = New System.Drawing.Point(336, 36)
        Me.txtCal10V.Name = "txtCal10V"
        Me.txtCal10V.ReadOnly = True
        Me.txtCal10V.Size = New System.Drawing.Size(71, 20)
        Me.txtCal10V.TabIndex = 119
        Me.txtCal10V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1VCal
        '
        Me.txt1VCal.BackColor = System.Drawing.Color.White
        Me.txt1VCal.Location = New System.Drawing.Point(336, 7)
        Me.txt1VCal.Name = "txt1VCal"
        Me.txt1VCal.ReadOnly = True
        Me.txt1VCal.Size = New System.Drawing.Size(71, 20)
        Me.txt1VCal.TabIndex = 118
        Me.txt1VCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(336, 103)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal20mA.TabIndex = 117
        Me.txtCal20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal0mA
        '
        Me.txtCal0mA.BackColor = System.Drawing.Color.White
        Me.txtCal0mA.Location = New System.Drawing.Point(336, 75)
        Me.txtCal0mA.Name = "txtCal0mA"
        Me.txtCal0mA.ReadOnly = True
        Me.txtCal0mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mA.TabIndex = 116
        Me.txtCal0mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal10V
        '
        Me.ButtonCal10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal10V.Location = New System.Drawing.Point(221, 37)
        Me.ButtonCal10V.Name = "ButtonCal10V"
        Me.ButtonCal10V.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal10V.TabIndex = 115
        Me.ButtonCal10V.Text = "CAL @ 10V"
        Me.ButtonCal10V.UseVisualStyleBackColor = False
        '
        'ButtonCal1V
        '
        Me.ButtonCal1V.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal1V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal1V.Location = New System.Drawing.Point(221, 7)
        Me.ButtonCal1V.Name = "ButtonCal1V"
        Me.ButtonCal1V.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal1V.TabIndex = 114
        Me.ButtonCal1V.Text = "CAL @ 1V"
        Me.ButtonCal1V.UseVisualStyleBackColor = False
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(221, 103)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal20mA.TabIndex = 113
        Me.ButtonCal20mA.Text = "CAL @ 20 mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'ButtonCal0mA
        '
        Me.ButtonCal0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal0mA.Location = New System.Drawing.Point(221, 74)
        Me.ButtonCal0mA.Name = "ButtonCal0mA"
        Me.ButtonCal0mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCal0mA.TabIndex = 112
        Me.ButtonCal0mA.Text = "CAL @ 0 mA"
        Me.ButtonCal0mA.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.LabelOutputCalibration)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset10V)
        Me.Panel9.Controls.Add(Me.ButtonPreset20mA)
        Me.Panel9.Controls.Add(Me.TxtCalOutput10V)
        Me.Panel9.Controls.Add(Me.ButtonPreset4mA)
        Me.Panel9.Controls.Add(Me.TxtCalOutput20mA)
        Me.Panel9.Controls.Add(Me.TxtCalOutput4mA)
        Me.Panel9.Controls.Add(Me.ButtonCalOut10V)
        Me.Panel9.Controls.Add(Me.ButtonCalOut20mA)
        Me.Panel9.Controls.Add(Me.ButtonCalOut4mA)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(440, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(308, 202)
        Me.Panel9.TabIndex = 230
        '
        'LabelOutputCalibration
        '
        Me.LabelOutputCalibration.AutoSize = True
        Me.LabelOutputCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOutputCalibration.Location = New System.Drawing.Point(116, 178)
        Me.LabelOutputCalibration.Name = "LabelOutputCalibration"
        Me.LabelOutputCalibration.Size = New System.Drawing.Size(178, 16)
        Me.LabelOutputCalibration.TabIndex = 152
        Me.LabelOutputCalibration.Text = " OUTPUT CALIBRATION"
        '
        'txtCalSample
        '
        Me.txtCalSample.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Red
        Me.txtCalSample.Location = New System.Drawing.Point(19, 117)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(99, 32)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset10V
        '
        Me.ButtonPreset10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset10V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset10V.Location = New System.Drawing.Point(8, 67)
        Me.ButtonPreset10V.Name = "ButtonPreset10V"
        Me.ButtonPreset10V.Size = New System.Drawing.Size(99, 24)
        Me.ButtonPreset10V.TabIndex = 222
        Me.ButtonPreset10V.Text = "SET 10 V"
        Me.ButtonPreset10V.UseVisualStyleBackColor = False
        '
        'ButtonPreset20mA
        '
        Me.ButtonPreset20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset20mA.Location = New System.Drawing.Point(8, 38)
        Me.ButtonPreset20mA.Name = "ButtonPreset20mA"
        Me.ButtonPreset20mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonPreset20mA.TabIndex = 221
        Me.ButtonPreset20mA.Text = "SET 20mA"
        Me.ButtonPreset20mA.UseVisualStyleBackColor = False
        '
        'TxtCalOutput10V
        '
        Me.TxtCalOutput10V.BackColor = System.Drawing.Color.White
        Me.TxtCalOutput10V.Location = New System.Drawing.Point(229, 67)
        Me.TxtCalOutput10V.Name = "TxtCalOutput10V"
        Me.TxtCalOutput10V.ReadOnly = True
        Me.TxtCalOutput10V.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOutput10V.TabIndex = 149
        Me.TxtCalOutput10V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset4mA
        '
        Me.ButtonPreset4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset4mA.Location = New System.Drawing.Point(8, 8)
        Me.ButtonPreset4mA.Name = "ButtonPreset4mA"
        Me.ButtonPreset4mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonPreset4mA.TabIndex = 220
        Me.ButtonPreset4mA.Text = "SET 2mA"
        Me.ButtonPreset4mA.UseVisualStyleBackColor = False
        '
        'TxtCalOutput20mA
        '
        Me.TxtCalOutput20mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOutput20mA.Location = New System.Drawing.Point(229, 37)
        Me.TxtCalOutput20mA.Name = "TxtCalOutput20mA"
        Me.TxtCalOutput20mA.ReadOnly = True
        Me.TxtCalOutput20mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOutput20mA.TabIndex = 148
        Me.TxtCalOutput20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCalOutput4mA
        '
        Me.TxtCalOutput4mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOutput4mA.Location = New System.Drawing.Point(229, 9)
        Me.TxtCalOutput4mA.Name = "TxtCalOutput4mA"
        Me.TxtCalOutput4mA.ReadOnly = True
        Me.TxtCalOutput4mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOutput4mA.TabIndex = 147
        Me.TxtCalOutput4mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCalOut10V
        '
        Me.ButtonCalOut10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalOut10V.Location = New System.Drawing.Point(119, 67)
        Me.ButtonCalOut10V.Name = "ButtonCalOut10V"
        Me.ButtonCalOut10V.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCalOut10V.TabIndex = 145
        Me.ButtonCalOut10V.Text = "CAL @ 10V"
        Me.ButtonCalOut10V.UseVisualStyleBackColor = False
        '
        'ButtonCalOut20mA
        '
        Me.ButtonCalOut20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalOut20mA.Location = New System.Drawing.Point(119, 38)
        Me.ButtonCalOut20mA.Name = "ButtonCalOut20mA"
        Me.ButtonCalOut20mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCalOut20mA.TabIndex = 144
        Me.ButtonCalOut20mA.Text = "CAL @ 20mA"
        Me.ButtonCalOut20mA.UseVisualStyleBackColor = False
        '
        'ButtonCalOut4mA
        '
        Me.ButtonCalOut4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalOut4mA.Location = New System.Drawing.Point(119, 8)
        Me.ButtonCalOut4mA.Name = "ButtonCalOut4mA"
        Me.ButtonCalOut4mA.Size = New System.Drawing.Size(99, 24)
        Me.ButtonCalOut4mA.TabIndex = 143
        Me.ButtonCalOut4mA.Text = "CAL @ 2mA"
        Me.ButtonCalOut4mA.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(761, 18)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 229
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'VALNOTRA1700
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(895, 721)
        Me.Controls.Add(Me.PanelInputProcessrange)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelProcessScale)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1700"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1700 - DIN RAIL MOUNTED UNIVERSAL INPUT CONDITIONER"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.NumUpDownDelayOff2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDelayOff1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDelayOn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDelayOn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDeadBand2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDeadBand1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownSetpoint2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownSetpoint1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumUpDownProcessOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownProcessOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownHighSignalOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownLowSignalOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownOutputLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDampFall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDampRise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.NumUpDownScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PanelProcessScale.ResumeLayout(False)
        Me.PanelProcessScale.PerformLayout()
        CType(Me.NumUpDownHighProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownLowProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownHighSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLowSignal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInputProcessrange.ResumeLayout(False)
        Me.PanelInputProcessrange.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
