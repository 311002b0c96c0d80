Partial Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1600T))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SensorOffset_degF = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.LabelOffset = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.cmdTC = New System.Windows.Forms.Button()
        Me.cmdRTD = New System.Windows.Forms.Button()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.cboTC = New System.Windows.Forms.ComboBox()
        Me.cboRTD = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblCh1Process_degF = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ColdJunction = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblCh1PerOut = New System.Windows.Forms.Label()
        Me.lblCh1Proces = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblOut1Signal = New System.Windows.Forms.Label()
        Me.lblIn1Signal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.updownhigh_degF = New System.Windows.Forms.NumericUpDown()
        Me.updownlow_degF = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblOutputProcessUnits = New System.Windows.Forms.Label()
        Me.Labelerrorout = New System.Windows.Forms.Label()
        Me.ErrorOutSignal = New System.Windows.Forms.NumericUpDown()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.UpDownOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.UpDownOutLow = New System.Windows.Forms.NumericUpDown()
        Me.RadButtOut1BipolarVolts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown()
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0mV = New System.Windows.Forms.TextBox()
        Me.textCal200mV = New System.Windows.Forms.TextBox()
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
        CType(Me.SensorOffset_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.updownhigh_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updownlow_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        'DataSet1
        Me.DataSet1.DataSetName = "NewDataSet"
        'txtTagNumber1
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(19, 408)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(268, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.SensorOffset_degF)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.LabelOffset)
        Me.Panel1.Controls.Add(Me.SensorOffset)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.cmdTC)
        Me.Panel1.Controls.Add(Me.cmdRTD)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.cboTC)
        Me.Panel1.Controls.Add(Me.cboRTD)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(362, 474)
        Me.Panel1.TabIndex = 182
        'Label12
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(317, 296)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = "°C"
        'Label10
        Me.Label10.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(317, 322)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 20)
        Me.Label10.TabIndex = 263
        Me.Label10.Text = "°F"
        'SensorOffset_degF
        Me.SensorOffset_degF.BackColor = System.Drawing.Color.Gainsboro
        Me.SensorOffset_degF.DecimalPlaces = 2
        Me.SensorOffset_degF.ForeColor = System.Drawing.Color.Black
        Me.SensorOffset_degF.Location = New System.Drawing.Point(217, 322)
        Me.SensorOffset_degF.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.SensorOffset_degF.Minimum = New Decimal(New Integer() {18, 0, 0, -2147483648})
        Me.SensorOffset_degF.Name = "SensorOffset_degF"
        Me.SensorOffset_degF.Size = New System.Drawing.Size(82, 23)
        Me.SensorOffset_degF.TabIndex = 262
        'Label8
        Me.Label8.Location = New System.Drawing.Point(15, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 20)
        Me.Label8.TabIndex = 252
        Me.Label8.Text = "Sensor"
        'Label7
        Me.Label7.Location = New System.Drawing.Point(15, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(206, 20)
        Me.Label7.TabIndex = 251
        Me.Label7.Text = "Select New Sensor Type"
        'Label4
        Me.Label4.Location = New System.Drawing.Point(15, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 20)
        Me.Label4.TabIndex = 250
        Me.Label4.Text = "Full Working Range in °C"
        'filter
        Me.filter.Location = New System.Drawing.Point(260, 383)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(62, 23)
        Me.filter.TabIndex = 232
        'LabelOffset
        Me.LabelOffset.Location = New System.Drawing.Point(16, 296)
        Me.LabelOffset.Name = "LabelOffset"
        Me.LabelOffset.Size = New System.Drawing.Size(173, 20)
        Me.LabelOffset.TabIndex = 231
        Me.LabelOffset.Text = "Sensor Offset"
        'SensorOffset
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Location = New System.Drawing.Point(217, 294)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(82, 23)
        Me.SensorOffset.TabIndex = 230
        'LBLtITLE
        Me.LBLtITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LBLtITLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLtITLE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLtITLE.ForeColor = System.Drawing.Color.Black
        Me.LBLtITLE.Location = New System.Drawing.Point(96, 41)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBLtITLE.Size = New System.Drawing.Size(226, 33)
        Me.LBLtITLE.TabIndex = 226
        Me.LBLtITLE.Text = "  "
        Me.LBLtITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'cmdTC
        Me.cmdTC.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdTC.Location = New System.Drawing.Point(29, 227)
        Me.cmdTC.Name = "cmdTC"
        Me.cmdTC.Size = New System.Drawing.Size(120, 27)
        Me.cmdTC.TabIndex = 224
        Me.cmdTC.Text = "Thermocouple"
        Me.cmdTC.UseVisualStyleBackColor = False
        'cmdRTD
        Me.cmdRTD.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdRTD.Location = New System.Drawing.Point(29, 197)
        Me.cmdRTD.Name = "cmdRTD"
        Me.cmdRTD.Size = New System.Drawing.Size(120, 27)
        Me.cmdRTD.TabIndex = 223
        Me.cmdRTD.Text = "Rtd"
        Me.cmdRTD.UseVisualStyleBackColor = False
        'txtSignalRangeHigh
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(241, 114)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 23)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSignalRangeLow
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(96, 114)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(85, 23)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cboTC
        Me.cboTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTC.FormattingEnabled = True
        Me.cboTC.Items.AddRange(New Object() {"Type_K", "Type_J", "Type_N", "Type_E", "Type_T", "Type_R", "Type_S", "Type_L", "Type_U", "Type_B", "Type_C", "Type_D", "Type_G", "Library"})
        Me.cboTC.Location = New System.Drawing.Point(179, 227)
        Me.cboTC.Name = "cboTC"
        Me.cboTC.Size = New System.Drawing.Size(148, 24)
        Me.cboTC.TabIndex = 218
        'cboRTD
        Me.cboRTD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTD.FormattingEnabled = True
        Me.cboRTD.Items.AddRange(New Object() {"PT100", "PT500", "PT1000", "NI100", "NI120", "NI1000", "CU53", "CU100", "CU1000", "Library"})
        Me.cboRTD.Location = New System.Drawing.Point(179, 197)
        Me.cboRTD.Name = "cboRTD"
        Me.cboRTD.Size = New System.Drawing.Size(148, 24)
        Me.cboRTD.TabIndex = 217
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(200, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        'Label3
        Me.Label3.Location = New System.Drawing.Point(15, 385)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Filter (S)"
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 388)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG  NUMBER"
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblCh1Process_degF)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.ColdJunction)
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(687, 29)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(192, 476)
        Me.Panel3.TabIndex = 185
        'lblCh1Process_degF
        Me.lblCh1Process_degF.BackColor = System.Drawing.Color.Black
        Me.lblCh1Process_degF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Process_degF.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Process_degF.ForeColor = System.Drawing.Color.Cyan
        Me.lblCh1Process_degF.Location = New System.Drawing.Point(42, 145)
        Me.lblCh1Process_degF.Name = "lblCh1Process_degF"
        Me.lblCh1Process_degF.Size = New System.Drawing.Size(110, 25)
        Me.lblCh1Process_degF.TabIndex = 161
        Me.lblCh1Process_degF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 294)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 16)
        Me.Label6.TabIndex = 159
        Me.Label6.Text = "Cold Junction"
        'ColdJunction
        Me.ColdJunction.BackColor = System.Drawing.Color.Black
        Me.ColdJunction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColdJunction.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColdJunction.ForeColor = System.Drawing.Color.SpringGreen
        Me.ColdJunction.Location = New System.Drawing.Point(43, 314)
        Me.ColdJunction.Name = "ColdJunction"
        Me.ColdJunction.Size = New System.Drawing.Size(110, 30)
        Me.ColdJunction.TabIndex = 158
        Me.ColdJunction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'PanelMonitor
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(18, 353)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(169, 113)
        Me.PanelMonitor.TabIndex = 157
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins)"
        'ScanRate
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(14, 55)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        'lblMonitor
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(11, 4)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(143, 23)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        'ButtonScreen
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(98, 55)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(24, 24)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        'ButtonHalt
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(99, 55)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(24, 24)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(40, 234)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Output Signal"
        'lblCh1PerOut
        Me.lblCh1PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1PerOut.Location = New System.Drawing.Point(43, 194)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(110, 30)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCh1Proces
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(42, 108)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(110, 30)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label13
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Temperature"
        'lblOut1Signal
        Me.lblOut1Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut1Signal.Location = New System.Drawing.Point(43, 254)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(110, 30)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblIn1Signal
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(43, 48)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(110, 30)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(40, 174)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output"
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(39, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Input  Signal"
        'Label20
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(35, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "DATA"
        'Timer1
        Me.Timer1.Interval = 1000
        'ToolStrip1
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripSeparator1
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonWrite
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripSeparator2
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonRead
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripSeparator4
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonFileSave
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configuration to" & _
    " a file."
        'ToolStripSeparator3
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonFileLoad
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file into the editor."
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'READPROCESS
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton1WorkingSave
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configuration."
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton1WorkingLoad
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily save" & _
    "d configuration."
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonScan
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
        'Warning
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
        'Help
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contain" & _
    "s the instructions."
        'EditorGuideToolStripMenuItem
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        'Calibration
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        'Timerscan
        Me.Timerscan.Interval = 5000
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.updownhigh_degF)
        Me.Panel2.Controls.Add(Me.updownlow_degF)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.lblOutputProcessUnits)
        Me.Panel2.Controls.Add(Me.Labelerrorout)
        Me.Panel2.Controls.Add(Me.ErrorOutSignal)
        Me.Panel2.Controls.Add(Me.labelLiveCal)
        Me.Panel2.Controls.Add(Me.cmdCal20mA)
        Me.Panel2.Controls.Add(Me.cmdCal4mA)
        Me.Panel2.Controls.Add(Me.UpDownOutHigh)
        Me.Panel2.Controls.Add(Me.UpDownOutLow)
        Me.Panel2.Controls.Add(Me.RadButtOut1BipolarVolts)
        Me.Panel2.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel2.Controls.Add(Me.RadButtOut1mA)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.txtTagNumber1)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.UpDownOut1High)
        Me.Panel2.Controls.Add(Me.upDownOut1Low)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(374, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(307, 476)
        Me.Panel2.TabIndex = 192
        'updownhigh_degF
        Me.updownhigh_degF.BackColor = System.Drawing.Color.Gainsboro
        Me.updownhigh_degF.DecimalPlaces = 1
        Me.updownhigh_degF.ForeColor = System.Drawing.Color.Black
        Me.updownhigh_degF.Location = New System.Drawing.Point(156, 100)
        Me.updownhigh_degF.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.updownhigh_degF.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.updownhigh_degF.Name = "updownhigh_degF"
        Me.updownhigh_degF.Size = New System.Drawing.Size(100, 23)
        Me.updownhigh_degF.TabIndex = 268
        'updownlow_degF
        Me.updownlow_degF.BackColor = System.Drawing.Color.Gainsboro
        Me.updownlow_degF.DecimalPlaces = 1
        Me.updownlow_degF.ForeColor = System.Drawing.Color.Black
        Me.updownlow_degF.Location = New System.Drawing.Point(21, 100)
        Me.updownlow_degF.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.updownlow_degF.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.updownlow_degF.Name = "updownlow_degF"
        Me.updownlow_degF.Size = New System.Drawing.Size(98, 23)
        Me.updownlow_degF.TabIndex = 267
        'Label9
        Me.Label9.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(262, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 20)
        Me.Label9.TabIndex = 266
        Me.Label9.Text = "°F"
        'lblOutputProcessUnits
        Me.lblOutputProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblOutputProcessUnits.Location = New System.Drawing.Point(262, 75)
        Me.lblOutputProcessUnits.Name = "lblOutputProcessUnits"
        Me.lblOutputProcessUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblOutputProcessUnits.TabIndex = 249
        Me.lblOutputProcessUnits.Text = "°C"
        'Labelerrorout
        Me.Labelerrorout.Location = New System.Drawing.Point(18, 357)
        Me.Labelerrorout.Name = "Labelerrorout"
        Me.Labelerrorout.Size = New System.Drawing.Size(102, 20)
        Me.Labelerrorout.TabIndex = 248
        Me.Labelerrorout.Text = "Error Signal"
        'ErrorOutSignal
        Me.ErrorOutSignal.BackColor = System.Drawing.Color.White
        Me.ErrorOutSignal.DecimalPlaces = 3
        Me.ErrorOutSignal.Location = New System.Drawing.Point(202, 353)
        Me.ErrorOutSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ErrorOutSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.ErrorOutSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.ErrorOutSignal.Name = "ErrorOutSignal"
        Me.ErrorOutSignal.Size = New System.Drawing.Size(85, 23)
        Me.ErrorOutSignal.TabIndex = 247
        Me.ErrorOutSignal.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        'labelLiveCal
        Me.labelLiveCal.Location = New System.Drawing.Point(16, 144)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(135, 20)
        Me.labelLiveCal.TabIndex = 246
        Me.labelLiveCal.Text = "Active Range"
        'cmdCal20mA
        Me.cmdCal20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA.Location = New System.Drawing.Point(163, 180)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(85, 24)
        Me.cmdCal20mA.TabIndex = 245
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        'cmdCal4mA
        Me.cmdCal4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA.Location = New System.Drawing.Point(33, 180)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(84, 24)
        Me.cmdCal4mA.TabIndex = 244
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        'UpDownOutHigh
        Me.UpDownOutHigh.DecimalPlaces = 1
        Me.UpDownOutHigh.Location = New System.Drawing.Point(156, 72)
        Me.UpDownOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutHigh.Name = "UpDownOutHigh"
        Me.UpDownOutHigh.Size = New System.Drawing.Size(100, 23)
        Me.UpDownOutHigh.TabIndex = 238
        'UpDownOutLow
        Me.UpDownOutLow.DecimalPlaces = 1
        Me.UpDownOutLow.Location = New System.Drawing.Point(21, 72)
        Me.UpDownOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutLow.Name = "UpDownOutLow"
        Me.UpDownOutLow.Size = New System.Drawing.Size(98, 23)
        Me.UpDownOutLow.TabIndex = 237
        'RadButtOut1BipolarVolts
        Me.RadButtOut1BipolarVolts.AutoSize = True
        Me.RadButtOut1BipolarVolts.Location = New System.Drawing.Point(182, 255)
        Me.RadButtOut1BipolarVolts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1BipolarVolts.Name = "RadButtOut1BipolarVolts"
        Me.RadButtOut1BipolarVolts.Size = New System.Drawing.Size(46, 20)
        Me.RadButtOut1BipolarVolts.TabIndex = 2
        Me.RadButtOut1BipolarVolts.TabStop = True
        Me.RadButtOut1BipolarVolts.Text = "±V"
        Me.RadButtOut1BipolarVolts.UseVisualStyleBackColor = True
        'RadButtOut1Volts
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(117, 256)
        Me.RadButtOut1Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1Volts.Name = "RadButtOut1Volts"
        Me.RadButtOut1Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtOut1Volts.TabIndex = 1
        Me.RadButtOut1Volts.TabStop = True
        Me.RadButtOut1Volts.Text = "V"
        Me.RadButtOut1Volts.UseVisualStyleBackColor = True
        'RadButtOut1mA
        Me.RadButtOut1mA.AutoSize = True
        Me.RadButtOut1mA.Location = New System.Drawing.Point(42, 258)
        Me.RadButtOut1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut1mA.TabIndex = 0
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(125, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "to"
        'Label38
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(14, 227)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        'Label37
        Me.Label37.Location = New System.Drawing.Point(18, 41)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 20)
        Me.Label37.TabIndex = 230
        Me.Label37.Text = "Range"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(145, 306)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        'UpDownOut1High
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Location = New System.Drawing.Point(194, 304)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UpDownOut1High.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(93, 23)
        Me.UpDownOut1High.TabIndex = 226
        'upDownOut1Low
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Location = New System.Drawing.Point(36, 304)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.upDownOut1Low.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(100, 23)
        Me.upDownOut1Low.TabIndex = 225
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "OUTPUT "
        'PanelCal
        Me.PanelCal.BackColor = System.Drawing.Color.Transparent
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(6, 510)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(873, 206)
        Me.PanelCal.TabIndex = 193
        'ExitCal
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(762, 130)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 235
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal0mV)
        Me.Panel7.Controls.Add(Me.textCal200mV)
        Me.Panel7.Controls.Add(Me.ButtonCal200mV)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.textCal10000R)
        Me.Panel7.Controls.Add(Me.textCal2000R)
        Me.Panel7.Controls.Add(Me.textCal500R)
        Me.Panel7.Controls.Add(Me.textCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCal10000R)
        Me.Panel7.Controls.Add(Me.ButtonCal2000R)
        Me.Panel7.Controls.Add(Me.ButtonCal500R)
        Me.Panel7.Controls.Add(Me.ButtonCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCalmV)
        Me.Panel7.Controls.Add(Me.ButtonCalResistance)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(305, 188)
        Me.Panel7.TabIndex = 233
        'ButtonCal0mV
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal0mV.Location = New System.Drawing.Point(132, 101)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        'txtCal0mV
        Me.txtCal0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0mV.Location = New System.Drawing.Point(211, 103)
        Me.txtCal0mV.Name = "txtCal0mV"
        Me.txtCal0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mV.TabIndex = 123
        'textCal200mV
        Me.textCal200mV.BackColor = System.Drawing.Color.White
        Me.textCal200mV.Location = New System.Drawing.Point(211, 129)
        Me.textCal200mV.Name = "textCal200mV"
        Me.textCal200mV.Size = New System.Drawing.Size(71, 20)
        Me.textCal200mV.TabIndex = 122
        'ButtonCal200mV
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal200mV.Location = New System.Drawing.Point(132, 128)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal200mV.TabIndex = 121
        Me.ButtonCal200mV.Text = "200mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(139, 165)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        'textCal10000R
        Me.textCal10000R.BackColor = System.Drawing.Color.White
        Me.textCal10000R.Location = New System.Drawing.Point(211, 76)
        Me.textCal10000R.Name = "textCal10000R"
        Me.textCal10000R.ReadOnly = True
        Me.textCal10000R.Size = New System.Drawing.Size(71, 20)
        Me.textCal10000R.TabIndex = 119
        'textCal2000R
        Me.textCal2000R.BackColor = System.Drawing.Color.White
        Me.textCal2000R.Location = New System.Drawing.Point(211, 54)
        Me.textCal2000R.Name = "textCal2000R"
        Me.textCal2000R.ReadOnly = True
        Me.textCal2000R.Size = New System.Drawing.Size(71, 20)
        Me.textCal2000R.TabIndex = 118
        'textCal500R
        Me.textCal500R.BackColor = System.Drawing.Color.White
        Me.textCal500R.Location = New System.Drawing.Point(211, 30)
        Me.textCal500R.Name = "textCal500R"
        Me.textCal500R.ReadOnly = True
        Me.textCal500R.Size = New System.Drawing.Size(71, 20)
        Me.textCal500R.TabIndex = 117
        'textCal50R
        Me.textCal50R.BackColor = System.Drawing.Color.White
        Me.textCal50R.Location = New System.Drawing.Point(211, 7)
        Me.textCal50R.Name = "textCal50R"
        Me.textCal50R.ReadOnly = True
        Me.textCal50R.Size = New System.Drawing.Size(71, 20)
        Me.textCal50R.TabIndex = 116
        'ButtonCal10000R
        Me.ButtonCal10000R.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonCal10000R.Location = New System.Drawing.Point(132, 73)
        Me.ButtonCal10000R.Name = "ButtonCal10000R"
        Me.ButtonCal10000R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal10000R.TabIndex = 115
        Me.ButtonCal10000R.Text = "10000R"
        Me.ButtonCal10000R.UseVisualStyleBackColor = False
        'ButtonCal2000R
        Me.ButtonCal2000R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonCal2000R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal2000R.Location = New System.Drawing.Point(132, 50)
        Me.ButtonCal2000R.Name = "ButtonCal2000R"
        Me.ButtonCal2000R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal2000R.TabIndex = 114
        Me.ButtonCal2000R.Text = "2000R"
        Me.ButtonCal2000R.UseVisualStyleBackColor = False
        'ButtonCal500R
        Me.ButtonCal500R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal500R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal500R.Location = New System.Drawing.Point(132, 29)
        Me.ButtonCal500R.Name = "ButtonCal500R"
        Me.ButtonCal500R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal500R.TabIndex = 113
        Me.ButtonCal500R.Text = "500R"
        Me.ButtonCal500R.UseVisualStyleBackColor = False
        'ButtonCal50R
        Me.ButtonCal50R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal50R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50R.Location = New System.Drawing.Point(132, 7)
        Me.ButtonCal50R.Name = "ButtonCal50R"
        Me.ButtonCal50R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal50R.TabIndex = 112
        Me.ButtonCal50R.Text = "50R"
        Me.ButtonCal50R.UseVisualStyleBackColor = False
        'ButtonCalmV
        Me.ButtonCalmV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalmV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalmV.Location = New System.Drawing.Point(19, 100)
        Me.ButtonCalmV.Name = "ButtonCalmV"
        Me.ButtonCalmV.Size = New System.Drawing.Size(88, 52)
        Me.ButtonCalmV.TabIndex = 111
        Me.ButtonCalmV.Text = "SET  mV CAL MODE"
        Me.ButtonCalmV.UseVisualStyleBackColor = False
        'ButtonCalResistance
        Me.ButtonCalResistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalResistance.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalResistance.Location = New System.Drawing.Point(18, 27)
        Me.ButtonCalResistance.Name = "ButtonCalResistance"
        Me.ButtonCalResistance.Size = New System.Drawing.Size(89, 58)
        Me.ButtonCalResistance.TabIndex = 110
        Me.ButtonCalResistance.Text = "SET RESISTANCE CAL MODE"
        Me.ButtonCalResistance.UseVisualStyleBackColor = False
        'ButtonFactoryReset
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(762, 74)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 232
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        'Panel9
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
        Me.Panel9.Location = New System.Drawing.Point(311, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(439, 188)
        Me.Panel9.TabIndex = 231
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(256, 165)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        'ButtonPreset10_0V_1
        Me.ButtonPreset10_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset10_0V_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset10_0V_1.Location = New System.Drawing.Point(29, 98)
        Me.ButtonPreset10_0V_1.Name = "ButtonPreset10_0V_1"
        Me.ButtonPreset10_0V_1.Size = New System.Drawing.Size(83, 21)
        Me.ButtonPreset10_0V_1.TabIndex = 223
        Me.ButtonPreset10_0V_1.Text = "SET 10.0 V"
        Me.ButtonPreset10_0V_1.UseVisualStyleBackColor = False
        'txtCalSample_1
        Me.txtCalSample_1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_1.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample_1.Location = New System.Drawing.Point(121, 86)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(124, 32)
        Me.txtCalSample_1.TabIndex = 151
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ButtonPreset0_0V_1
        Me.ButtonPreset0_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset0_0V_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_0V_1.Location = New System.Drawing.Point(29, 77)
        Me.ButtonPreset0_0V_1.Name = "ButtonPreset0_0V_1"
        Me.ButtonPreset0_0V_1.Size = New System.Drawing.Size(83, 20)
        Me.ButtonPreset0_0V_1.TabIndex = 222
        Me.ButtonPreset0_0V_1.Text = "SET 0.0 V"
        Me.ButtonPreset0_0V_1.UseVisualStyleBackColor = False
        'TxtCalData_10_0V_1
        Me.TxtCalData_10_0V_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_10_0V_1.Location = New System.Drawing.Point(351, 97)
        Me.TxtCalData_10_0V_1.Name = "TxtCalData_10_0V_1"
        Me.TxtCalData_10_0V_1.ReadOnly = True
        Me.TxtCalData_10_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_10_0V_1.TabIndex = 150
        'ButtonPreset19_5mA_1
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(29, 53)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 19.5mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        'TxtCalData_0_0V_1
        Me.TxtCalData_0_0V_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_0V_1.Location = New System.Drawing.Point(351, 77)
        Me.TxtCalData_0_0V_1.Name = "TxtCalData_0_0V_1"
        Me.TxtCalData_0_0V_1.ReadOnly = True
        Me.TxtCalData_0_0V_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_0V_1.TabIndex = 149
        'ButtonPreset0_5mA_1
        Me.ButtonPreset0_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset0_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_5mA_1.Location = New System.Drawing.Point(29, 32)
        Me.ButtonPreset0_5mA_1.Name = "ButtonPreset0_5mA_1"
        Me.ButtonPreset0_5mA_1.Size = New System.Drawing.Size(83, 20)
        Me.ButtonPreset0_5mA_1.TabIndex = 220
        Me.ButtonPreset0_5mA_1.Text = "SET 0.5mA"
        Me.ButtonPreset0_5mA_1.UseVisualStyleBackColor = False
        'TxtCalData_19_5mA_1
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(351, 52)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        'TxtCalData_0_5mA_1
        Me.TxtCalData_0_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(351, 31)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.ReadOnly = True
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_0_5mA_1.TabIndex = 147
        'ButtonCal10_0V_1
        Me.ButtonCal10_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(259, 97)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCal10_0V_1.TabIndex = 146
        Me.ButtonCal10_0V_1.Text = "10.0 V CAL"
        Me.ButtonCal10_0V_1.UseVisualStyleBackColor = False
        'ButtonCal0_0V_1
        Me.ButtonCal0_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_0V_1.Location = New System.Drawing.Point(259, 76)
        Me.ButtonCal0_0V_1.Name = "ButtonCal0_0V_1"
        Me.ButtonCal0_0V_1.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCal0_0V_1.TabIndex = 145
        Me.ButtonCal0_0V_1.Text = "0.0 V CAL"
        Me.ButtonCal0_0V_1.UseVisualStyleBackColor = False
        'ButtonCal19_5mA_1
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(259, 53)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "19.5mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        'ButtonCal0_5mA_1
        Me.ButtonCal0_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(259, 32)
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCal0_5mA_1.TabIndex = 143
        Me.ButtonCal0_5mA_1.Text = "0.5mA CAL"
        Me.ButtonCal0_5mA_1.UseVisualStyleBackColor = False
        'cmdReadCal
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(761, 12)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 230
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        'Timer2
        Me.Timer2.Interval = 300
        'Timer3
        Me.Timer3.Interval = 300
        'Timer4
        Me.Timer4.Interval = 300
        'Timer5
        Me.Timer5.Interval = 300
        'VALNOTRA1600T
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 720)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1600T"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1600T - DIN RAIL MOUNTED CONDITIONER  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.SensorOffset_degF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.updownhigh_degF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updownlow_degF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
