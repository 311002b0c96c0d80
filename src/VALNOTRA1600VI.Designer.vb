Partial Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1600VI))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SignalInHigh = New System.Windows.Forms.NumericUpDown()
        Me.SignalInLow = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.lblOutProcessUnits = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DampingFall = New System.Windows.Forms.NumericUpDown()
        Me.DampingRise = New System.Windows.Forms.NumericUpDown()
        Me.RadButtIn1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1mA = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblch1EleVal = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblCh1PerOut = New System.Windows.Forms.Label()
        Me.lblOut1Signal = New System.Windows.Forms.Label()
        Me.lblIn1Signal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadButtOut1BipolarVolts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SignalOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.SignalOutLow = New System.Windows.Forms.NumericUpDown()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt30VCal_1 = New System.Windows.Forms.TextBox()
        Me.txt10VCal_1 = New System.Windows.Forms.TextBox()
        Me.txt30mACal_1 = New System.Windows.Forms.TextBox()
        Me.txt20mACal_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal50VIn_1 = New System.Windows.Forms.Button()
        Me.ButtonCal10VIn_1 = New System.Windows.Forms.Button()
        Me.ButtonCal50mAIn_1 = New System.Windows.Forms.Button()
        Me.ButtonCal20mAIn_1 = New System.Windows.Forms.Button()
        Me.ButtonCalVoltage_1 = New System.Windows.Forms.Button()
        Me.ButtonCalCurrent_1 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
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
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.SignalInHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalInLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingFall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingRise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(13, 277)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(268, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SignalInHigh)
        Me.Panel1.Controls.Add(Me.SignalInLow)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cmdCal20mA)
        Me.Panel1.Controls.Add(Me.labelLiveCal)
        Me.Panel1.Controls.Add(Me.cmdCal4mA)
        Me.Panel1.Controls.Add(Me.lblOutProcessUnits)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.DampingFall)
        Me.Panel1.Controls.Add(Me.DampingRise)
        Me.Panel1.Controls.Add(Me.RadButtIn1Volts)
        Me.Panel1.Controls.Add(Me.RadButtIn1mA)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 39)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 361)
        Me.Panel1.TabIndex = 182
        '
        'SignalInHigh
        '
        Me.SignalInHigh.DecimalPlaces = 3
        Me.SignalInHigh.Location = New System.Drawing.Point(284, 53)
        Me.SignalInHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalInHigh.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.SignalInHigh.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.SignalInHigh.Name = "SignalInHigh"
        Me.SignalInHigh.Size = New System.Drawing.Size(83, 22)
        Me.SignalInHigh.TabIndex = 253
        '
        'SignalInLow
        '
        Me.SignalInLow.DecimalPlaces = 3
        Me.SignalInLow.Location = New System.Drawing.Point(124, 53)
        Me.SignalInLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalInLow.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.SignalInLow.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.SignalInLow.Name = "SignalInLow"
        Me.SignalInLow.Size = New System.Drawing.Size(83, 22)
        Me.SignalInLow.TabIndex = 252
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(27, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "Damping"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCal20mA.Location = New System.Drawing.Point(284, 130)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(83, 24)
        Me.cmdCal20mA.TabIndex = 248
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(27, 107)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(131, 20)
        Me.labelLiveCal.TabIndex = 249
        Me.labelLiveCal.Text = "Active Range"
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCal4mA.Location = New System.Drawing.Point(124, 130)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(83, 24)
        Me.cmdCal4mA.TabIndex = 247
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        '
        'lblOutProcessUnits
        '
        Me.lblOutProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutProcessUnits.Location = New System.Drawing.Point(123, 180)
        Me.lblOutProcessUnits.Name = "lblOutProcessUnits"
        Me.lblOutProcessUnits.Size = New System.Drawing.Size(244, 20)
        Me.lblOutProcessUnits.TabIndex = 250
        Me.lblOutProcessUnits.Text = """Seconds for Full range swing"""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(224, 215)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 20)
        Me.Label7.TabIndex = 219
        Me.Label7.Text = "Fall "
        '
        'DampingFall
        '
        Me.DampingFall.Location = New System.Drawing.Point(284, 213)
        Me.DampingFall.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.DampingFall.Name = "DampingFall"
        Me.DampingFall.Size = New System.Drawing.Size(83, 22)
        Me.DampingFall.TabIndex = 218
        '
        'DampingRise
        '
        Me.DampingRise.Location = New System.Drawing.Point(124, 213)
        Me.DampingRise.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.DampingRise.Name = "DampingRise"
        Me.DampingRise.Size = New System.Drawing.Size(83, 22)
        Me.DampingRise.TabIndex = 217
        '
        'RadButtIn1Volts
        '
        Me.RadButtIn1Volts.AutoSize = True
        Me.RadButtIn1Volts.Location = New System.Drawing.Point(30, 69)
        Me.RadButtIn1Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1Volts.Name = "RadButtIn1Volts"
        Me.RadButtIn1Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtIn1Volts.TabIndex = 201
        Me.RadButtIn1Volts.TabStop = True
        Me.RadButtIn1Volts.Text = "V"
        Me.RadButtIn1Volts.UseVisualStyleBackColor = True
        '
        'RadButtIn1mA
        '
        Me.RadButtIn1mA.AutoSize = True
        Me.RadButtIn1mA.Location = New System.Drawing.Point(30, 42)
        Me.RadButtIn1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1mA.Name = "RadButtIn1mA"
        Me.RadButtIn1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn1mA.TabIndex = 200
        Me.RadButtIn1mA.TabStop = True
        Me.RadButtIn1mA.Text = "mA"
        Me.RadButtIn1mA.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(73, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Rise"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(224, 55)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "To"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG  NUMBER"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.lblch1EleVal)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(738, 40)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(150, 360)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 237)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(132, 118)
        Me.PanelMonitor.TabIndex = 158
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(10, 55)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 158
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "Rate (mins)"
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(8, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(113, 26)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(95, 52)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(95, 52)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 16)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Elec Value"
        '
        'lblch1EleVal
        '
        Me.lblch1EleVal.BackColor = System.Drawing.Color.Black
        Me.lblch1EleVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblch1EleVal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblch1EleVal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblch1EleVal.Location = New System.Drawing.Point(10, 95)
        Me.lblch1EleVal.Name = "lblch1EleVal"
        Me.lblch1EleVal.Size = New System.Drawing.Size(120, 30)
        Me.lblch1EleVal.TabIndex = 153
        Me.lblch1EleVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "O/P Signal"
        '
        'lblCh1PerOut
        '
        Me.lblCh1PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1PerOut.Location = New System.Drawing.Point(10, 195)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(120, 30)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut1Signal.Location = New System.Drawing.Point(10, 145)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(120, 30)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(10, 45)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(120, 30)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "DATA"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.ToolStripSeparator9, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configuration to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configurati" & _
    "on."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved configurati" & _
    "on."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an ad" & _
    "justable rate."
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
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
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
        Me.Panel2.Controls.Add(Me.RadButtOut1BipolarVolts)
        Me.Panel2.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel2.Controls.Add(Me.RadButtOut1mA)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.SignalOutHigh)
        Me.Panel2.Controls.Add(Me.SignalOutLow)
        Me.Panel2.Controls.Add(Me.txtTagNumber1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(421, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(308, 361)
        Me.Panel2.TabIndex = 192
        '
        'RadButtOut1BipolarVolts
        '
        Me.RadButtOut1BipolarVolts.AutoSize = True
        Me.RadButtOut1BipolarVolts.Location = New System.Drawing.Point(127, 69)
        Me.RadButtOut1BipolarVolts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1BipolarVolts.Name = "RadButtOut1BipolarVolts"
        Me.RadButtOut1BipolarVolts.Size = New System.Drawing.Size(46, 20)
        Me.RadButtOut1BipolarVolts.TabIndex = 2
        Me.RadButtOut1BipolarVolts.TabStop = True
        Me.RadButtOut1BipolarVolts.Text = "±V"
        Me.RadButtOut1BipolarVolts.UseVisualStyleBackColor = True
        '
        'RadButtOut1Volts
        '
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(82, 69)
        Me.RadButtOut1Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1Volts.Name = "RadButtOut1Volts"
        Me.RadButtOut1Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtOut1Volts.TabIndex = 1
        Me.RadButtOut1Volts.TabStop = True
        Me.RadButtOut1Volts.Text = "V"
        Me.RadButtOut1Volts.UseVisualStyleBackColor = True
        '
        'RadButtOut1mA
        '
        Me.RadButtOut1mA.AutoSize = True
        Me.RadButtOut1mA.Location = New System.Drawing.Point(32, 69)
        Me.RadButtOut1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut1mA.TabIndex = 0
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(10, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(149, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        '
        'SignalOutHigh
        '
        Me.SignalOutHigh.DecimalPlaces = 3
        Me.SignalOutHigh.Location = New System.Drawing.Point(198, 130)
        Me.SignalOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutHigh.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutHigh.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutHigh.Name = "SignalOutHigh"
        Me.SignalOutHigh.Size = New System.Drawing.Size(83, 23)
        Me.SignalOutHigh.TabIndex = 226
        '
        'SignalOutLow
        '
        Me.SignalOutLow.DecimalPlaces = 3
        Me.SignalOutLow.Location = New System.Drawing.Point(34, 132)
        Me.SignalOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutLow.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutLow.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutLow.Name = "SignalOutLow"
        Me.SignalOutLow.Size = New System.Drawing.Size(84, 23)
        Me.SignalOutLow.TabIndex = 225
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(6, 407)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(882, 142)
        Me.PanelCal.TabIndex = 193
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(764, 98)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 236
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(763, 52)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 228
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txt30VCal_1)
        Me.Panel7.Controls.Add(Me.txt10VCal_1)
        Me.Panel7.Controls.Add(Me.txt30mACal_1)
        Me.Panel7.Controls.Add(Me.txt20mACal_1)
        Me.Panel7.Controls.Add(Me.ButtonCal50VIn_1)
        Me.Panel7.Controls.Add(Me.ButtonCal10VIn_1)
        Me.Panel7.Controls.Add(Me.ButtonCal50mAIn_1)
        Me.Panel7.Controls.Add(Me.ButtonCal20mAIn_1)
        Me.Panel7.Controls.Add(Me.ButtonCalVoltage_1)
        Me.Panel7.Controls.Add(Me.ButtonCalCurrent_1)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(9, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(279, 131)
        Me.Panel7.TabIndex = 227
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 106)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'txt30VCal_1
        '
        Me.txt30VCal_1.BackColor = System.Drawing.Color.White
        Me.txt30VCal_1.Location = New System.Drawing.Point(187, 76)
        Me.txt30VCal_1.Name = "txt30VCal_1"
        Me.txt30VCal_1.ReadOnly = True
        Me.txt30VCal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt30VCal_1.TabIndex = 119
        '
        'txt10VCal_1
        '
        Me.txt10VCal_1.BackColor = System.Drawing.Color.White
        Me.txt10VCal_1.Location = New System.Drawing.Point(187, 54)
        Me.txt10VCal_1.Name = "txt10VCal_1"
        Me.txt10VCal_1.ReadOnly = True
        Me.txt10VCal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt10VCal_1.TabIndex = 118
        '
        'txt30mACal_1
        '
        Me.txt30mACal_1.BackColor = System.Drawing.Color.White
        Me.txt30mACal_1.Location = New System.Drawing.Point(187, 30)
        Me.txt30mACal_1.Name = "txt30mACal_1"
        Me.txt30mACal_1.ReadOnly = True
        Me.txt30mACal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt30mACal_1.TabIndex = 117
        '
        'txt20mACal_1
        '
        Me.txt20mACal_1.BackColor = System.Drawing.Color.White
        Me.txt20mACal_1.Location = New System.Drawing.Point(187, 7)
        Me.txt20mACal_1.Name = "txt20mACal_1"
        Me.txt20mACal_1.ReadOnly = True
        Me.txt20mACal_1.Size = New System.Drawing.Size(71, 20)
        Me.txt20mACal_1.TabIndex = 116
        '
        'ButtonCal50VIn_1
        '
        Me.ButtonCal50VIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal50VIn_1.Location = New System.Drawing.Point(117, 77)
        Me.ButtonCal50VIn_1.Name = "ButtonCal50VIn_1"
        Me.ButtonCal50VIn_1.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal50VIn_1.TabIndex = 115
        Me.ButtonCal50VIn_1.Text = "50V"
        Me.ButtonCal50VIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal10VIn_1
        '
        Me.ButtonCal10VIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal10VIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal10VIn_1.Location = New System.Drawing.Point(117, 55)
        Me.ButtonCal10VIn_1.Name = "ButtonCal10VIn_1"
        Me.ButtonCal10VIn_1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal10VIn_1.TabIndex = 114
        Me.ButtonCal10VIn_1.Text = "10V"
        Me.ButtonCal10VIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal50mAIn_1
        '
        Me.ButtonCal50mAIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal50mAIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50mAIn_1.Location = New System.Drawing.Point(117, 31)
        Me.ButtonCal50mAIn_1.Name = "ButtonCal50mAIn_1"
        Me.ButtonCal50mAIn_1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal50mAIn_1.TabIndex = 113
        Me.ButtonCal50mAIn_1.Text = "50mA"
        Me.ButtonCal50mAIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCal20mAIn_1
        '
        Me.ButtonCal20mAIn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal20mAIn_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mAIn_1.Location = New System.Drawing.Point(117, 8)
        Me.ButtonCal20mAIn_1.Name = "ButtonCal20mAIn_1"
        Me.ButtonCal20mAIn_1.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal20mAIn_1.TabIndex = 112
        Me.ButtonCal20mAIn_1.Text = "20mA"
        Me.ButtonCal20mAIn_1.UseVisualStyleBackColor = False
        '
        'ButtonCalVoltage_1
        '
        Me.ButtonCalVoltage_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalVoltage_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalVoltage_1.Location = New System.Drawing.Point(20, 58)
        Me.ButtonCalVoltage_1.Name = "ButtonCalVoltage_1"
        Me.ButtonCalVoltage_1.Size = New System.Drawing.Size(91, 41)
        Me.ButtonCalVoltage_1.TabIndex = 111
        Me.ButtonCalVoltage_1.Text = "SET VOLTAGE CAL MODE"
        Me.ButtonCalVoltage_1.UseVisualStyleBackColor = False
        '
        'ButtonCalCurrent_1
        '
        Me.ButtonCalCurrent_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCalCurrent_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalCurrent_1.Location = New System.Drawing.Point(20, 8)
        Me.ButtonCalCurrent_1.Name = "ButtonCalCurrent_1"
        Me.ButtonCalCurrent_1.Size = New System.Drawing.Size(91, 44)
        Me.ButtonCalCurrent_1.TabIndex = 110
        Me.ButtonCalCurrent_1.Text = "SET CURRENT CAL MODE"
        Me.ButtonCalCurrent_1.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.ButtonPreset10_0V_1)
        Me.Panel9.Controls.Add(Me.txtCalSample_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset0_0V_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_10_0V_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_0_0V_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset0_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal10_0V_1)
        Me.Panel9.Controls.Add(Me.ButtonCal0_0V_1)
        Me.Panel9.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal0_5mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(294, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(439, 131)
        Me.Panel9.TabIndex = 226
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(247, 106)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        '
        'ButtonPreset10_0V_1
        '
        Me.ButtonPreset10_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset10_0V_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset10_0V_1.Location = New System.Drawing.Point(28, 73)
        Me.ButtonPreset10_0V_1.Name = "ButtonPreset10_0V_1"
        Me.ButtonPreset10_0V_1.Size = New System.Drawing.Size(83, 21)
        Me.ButtonPreset10_0V_1.TabIndex = 223
        Me.ButtonPreset10_0V_1.Text = "SET 10.0 V"
        Me.ButtonPreset10_0V_1.UseVisualStyleBackColor = False
        '
        'txtCalSample_1
        '
        Me.txtCalSample_1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_1.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample_1.Location = New System.Drawing.Point(120, 61)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(124, 32)
        Me.txtCalSample_1.TabIndex = 151
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset0_0V_1
        '
        Me.ButtonPreset0_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset0_0V_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_0V_1.Location = New System.Drawing.Point(28, 52)
        Me.ButtonPreset0_0V_1.Name = "ButtonPreset0_0V_1"
        Me.ButtonPreset0_0V_1.Size = New System.Drawing.Size(83, 20)
        Me.ButtonPreset0_0V_1.TabIndex = 222
        Me.ButtonPreset0_0V_1.Text = "SET 0.0 V"
        Me.ButtonPreset0_0V_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_10_0V_1
        '
        Me.TxtCalData_10_0V_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_10_0V_1.Location = New System.Drawing.Point(350, 72)
        Me.TxtCalData_10_0V_1.Name = "TxtCalData_10_0V_1"
        Me.TxtCalData_10_0V_1.ReadOnly = True
        Me.TxtCalData_10_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10_0V_1.TabIndex = 150
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(28, 28)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 19.5mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_0_0V_1
        '
        Me.TxtCalData_0_0V_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_0V_1.Location = New System.Drawing.Point(350, 52)
        Me.TxtCalData_0_0V_1.Name = "TxtCalData_0_0V_1"
        Me.TxtCalData_0_0V_1.ReadOnly = True
        Me.TxtCalData_0_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_0V_1.TabIndex = 149
        '
        'ButtonPreset0_5mA_1
        '
        Me.ButtonPreset0_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset0_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_5mA_1.Location = New System.Drawing.Point(28, 7)
        Me.ButtonPreset0_5mA_1.Name = "ButtonPreset0_5mA_1"
        Me.ButtonPreset0_5mA_1.Size = New System.Drawing.Size(83, 20)
        Me.ButtonPreset0_5mA_1.TabIndex = 220
        Me.ButtonPreset0_5mA_1.Text = "SET 0.5mA"
        Me.ButtonPreset0_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(350, 27)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_0_5mA_1
        '
        Me.TxtCalData_0_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(350, 6)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.ReadOnly = True
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_1.TabIndex = 147
        '
        'ButtonCal10_0V_1
        '
        Me.ButtonCal10_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(250, 72)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(94, 20)
        Me.ButtonCal10_0V_1.TabIndex = 146
        Me.ButtonCal10_0V_1.Text = "10.0 V CAL"
        Me.ButtonCal10_0V_1.UseVisualStyleBackColor = False
        '
        'ButtonCal0_0V_1
        '
        Me.ButtonCal0_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_0V_1.Location = New System.Drawing.Point(250, 51)
        Me.ButtonCal0_0V_1.Name = "ButtonCal0_0V_1"
        Me.ButtonCal0_0V_1.Size = New System.Drawing.Size(94, 20)
        Me.ButtonCal0_0V_1.TabIndex = 145
        Me.ButtonCal0_0V_1.Text = "0.0 V CAL"
        Me.ButtonCal0_0V_1.UseVisualStyleBackColor = False
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(250, 28)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(94, 20)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "19.5mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal0_5mA_1
        '
        Me.ButtonCal0_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(250, 7)
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(94, 20)
        Me.ButtonCal0_5mA_1.TabIndex = 143
        Me.ButtonCal0_5mA_1.Text = "0.5mA CAL"
        Me.ButtonCal0_5mA_1.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(762, 6)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 225
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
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
        'VALNOTRA1600VI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 552)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1600VI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1600VI - DIN RAIL MOUNTED PROCESS MATHS  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.SignalInHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalInLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingFall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingRise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
