Partial Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1600B))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSamplemV = New System.Windows.Forms.Label()
        Me.CalSample = New System.Windows.Forms.Button()
        Me.ProcessUnits = New System.Windows.Forms.TextBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumberCalPoint = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SensorBalance = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mV_1 = New System.Windows.Forms.Label()
        Me.mV_V_1 = New System.Windows.Forms.Label()
        Me.lblSensitivityValue = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.SensorModel = New System.Windows.Forms.TextBox()
        Me.lblSensorModel = New System.Windows.Forms.Label()
        Me.CalibationFactor = New System.Windows.Forms.NumericUpDown()
        Me.lblCalibFactor = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Filter = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboRate = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmdCLRTare = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tare = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.data = New System.Windows.Forms.Panel()
        Me.lblprocessUnits = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.lblOutputSignalUnits = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lbFilteredSignal = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblPerOut = New System.Windows.Forms.Label()
        Me.lblOutSignal = New System.Windows.Forms.Label()
        Me.lblInSignal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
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
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TareLock = New System.Windows.Forms.ComboBox()
        Me.ButtonLock = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TareOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.ProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOutLow = New System.Windows.Forms.NumericUpDown()
        Me.RadButtOut1BipolarVolts = New System.Windows.Forms.RadioButton()
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SignalOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.SignalOutLow = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.PanelCalInput = New System.Windows.Forms.Panel()
        Me.txt38mv = New System.Windows.Forms.TextBox()
        Me.txt18mV = New System.Windows.Forms.TextBox()
        Me.ButtonCal38mV = New System.Windows.Forms.Button()
        Me.ButtonCal18mV = New System.Windows.Forms.Button()
        Me.ButtonCal = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PanelCalOutput = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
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
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalibationFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.data.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.TareOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanelCalInput.SuspendLayout()
        Me.PanelCalOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(61, 118)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(242, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblSamplemV)
        Me.Panel1.Controls.Add(Me.CalSample)
        Me.Panel1.Controls.Add(Me.ProcessUnits)
        Me.Panel1.Controls.Add(Me.Grid)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.NumberCalPoint)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(9, 220)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 296)
        Me.Panel1.TabIndex = 182
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(7, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(342, 17)
        Me.Label3.TabIndex = 277
        Me.Label3.Text = "!!!   Input signal mV values @ 5 V dc excitation."
        '
        'lblSamplemV
        '
        Me.lblSamplemV.BackColor = System.Drawing.Color.Black
        Me.lblSamplemV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSamplemV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSamplemV.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblSamplemV.Location = New System.Drawing.Point(188, 235)
        Me.lblSamplemV.Name = "lblSamplemV"
        Me.lblSamplemV.Size = New System.Drawing.Size(146, 41)
        Me.lblSamplemV.TabIndex = 276
        Me.lblSamplemV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalSample
        '
        Me.CalSample.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CalSample.Location = New System.Drawing.Point(19, 242)
        Me.CalSample.Name = "CalSample"
        Me.CalSample.Size = New System.Drawing.Size(117, 30)
        Me.CalSample.TabIndex = 275
        Me.CalSample.Text = "Active Sample"
        Me.CalSample.UseVisualStyleBackColor = False
        '
        'ProcessUnits
        '
        Me.ProcessUnits.Location = New System.Drawing.Point(8, 128)
        Me.ProcessUnits.Name = "ProcessUnits"
        Me.ProcessUnits.Size = New System.Drawing.Size(70, 22)
        Me.ProcessUnits.TabIndex = 272
        Me.ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Grid.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Grid.Location = New System.Drawing.Point(101, 52)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Grid.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(257, 160)
        Me.Grid.TabIndex = 271
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 109)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 16)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = " Units"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 269
        Me.Label16.Text = "Points"
        '
        'NumberCalPoint
        '
        Me.NumberCalPoint.Location = New System.Drawing.Point(19, 76)
        Me.NumberCalPoint.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumberCalPoint.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberCalPoint.Name = "NumberCalPoint"
        Me.NumberCalPoint.Size = New System.Drawing.Size(59, 22)
        Me.NumberCalPoint.TabIndex = 268
        Me.NumberCalPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumberCalPoint.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(273, 17)
        Me.Label15.TabIndex = 267
        Me.Label15.Text = "SCALE INPUT SIGNAL TO PROCESS"
        '
        'SensorBalance
        '
        Me.SensorBalance.DecimalPlaces = 3
        Me.SensorBalance.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SensorBalance.Location = New System.Drawing.Point(220, 90)
        Me.SensorBalance.Maximum = New Decimal(New Integer() {76, 0, 0, 65536})
        Me.SensorBalance.Minimum = New Decimal(New Integer() {76, 0, 0, -2147418112})
        Me.SensorBalance.Name = "SensorBalance"
        Me.SensorBalance.Size = New System.Drawing.Size(82, 22)
        Me.SensorBalance.TabIndex = 265
        Me.SensorBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label18.Location = New System.Drawing.Point(309, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 20)
        Me.Label18.TabIndex = 264
        Me.Label18.Text = "mV"
        '
        'mV_1
        '
        Me.mV_1.ForeColor = System.Drawing.Color.MediumBlue
        Me.mV_1.Location = New System.Drawing.Point(309, 70)
        Me.mV_1.Name = "mV_1"
        Me.mV_1.Size = New System.Drawing.Size(53, 20)
        Me.mV_1.TabIndex = 263
        Me.mV_1.Text = "mV"
        '
        'mV_V_1
        '
        Me.mV_V_1.ForeColor = System.Drawing.Color.MediumBlue
        Me.mV_V_1.Location = New System.Drawing.Point(309, 44)
        Me.mV_V_1.Name = "mV_V_1"
        Me.mV_V_1.Size = New System.Drawing.Size(53, 20)
        Me.mV_V_1.TabIndex = 262
        Me.mV_V_1.Text = "mV/V"
        '
        'lblSensitivityValue
        '
        Me.lblSensitivityValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSensitivityValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitivityValue.Location = New System.Drawing.Point(221, 67)
        Me.lblSensitivityValue.Name = "lblSensitivityValue"
        Me.lblSensitivityValue.Size = New System.Drawing.Size(82, 20)
        Me.lblSensitivityValue.TabIndex = 261
        Me.lblSensitivityValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 20)
        Me.Label13.TabIndex = 260
        Me.Label13.Text = "Sensitivity @ 5.0 V dc"
        '
        'lblBalance
        '
        Me.lblBalance.Location = New System.Drawing.Point(8, 90)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(180, 20)
        Me.lblBalance.TabIndex = 259
        Me.lblBalance.Text = "Balance @ 1 Volt "
        '
        'SensorModel
        '
        Me.SensorModel.Location = New System.Drawing.Point(175, 14)
        Me.SensorModel.Name = "SensorModel"
        Me.SensorModel.Size = New System.Drawing.Size(128, 22)
        Me.SensorModel.TabIndex = 258
        Me.SensorModel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSensorModel
        '
        Me.lblSensorModel.Location = New System.Drawing.Point(107, 14)
        Me.lblSensorModel.Name = "lblSensorModel"
        Me.lblSensorModel.Size = New System.Drawing.Size(58, 20)
        Me.lblSensorModel.TabIndex = 257
        Me.lblSensorModel.Text = "Model"
        '
        'CalibationFactor
        '
        Me.CalibationFactor.DecimalPlaces = 3
        Me.CalibationFactor.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.CalibationFactor.Location = New System.Drawing.Point(221, 42)
        Me.CalibationFactor.Maximum = New Decimal(New Integer() {76, 0, 0, 65536})
        Me.CalibationFactor.Minimum = New Decimal(New Integer() {76, 0, 0, -2147418112})
        Me.CalibationFactor.Name = "CalibationFactor"
        Me.CalibationFactor.Size = New System.Drawing.Size(82, 22)
        Me.CalibationFactor.TabIndex = 256
        Me.CalibationFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CalibationFactor.Value = New Decimal(New Integer() {20, 0, 0, 65536})
        '
        'lblCalibFactor
        '
        Me.lblCalibFactor.Location = New System.Drawing.Point(8, 44)
        Me.lblCalibFactor.Name = "lblCalibFactor"
        Me.lblCalibFactor.Size = New System.Drawing.Size(143, 20)
        Me.lblCalibFactor.TabIndex = 255
        Me.lblCalibFactor.Text = "Calibration factor "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(234, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 252
        Me.Label19.Text = "Filter"
        '
        'Filter
        '
        Me.Filter.Location = New System.Drawing.Point(288, 5)
        Me.Filter.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Filter.Name = "Filter"
        Me.Filter.Size = New System.Drawing.Size(62, 22)
        Me.Filter.TabIndex = 250
        Me.Filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 218
        Me.Label7.Text = "Sample Rate"
        '
        'cboRate
        '
        Me.cboRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRate.FormattingEnabled = True
        Me.cboRate.Items.AddRange(New Object() {"10 SPS", "80 SPS"})
        Me.cboRate.Location = New System.Drawing.Point(146, 4)
        Me.cboRate.Name = "cboRate"
        Me.cboRate.Size = New System.Drawing.Size(82, 24)
        Me.cboRate.TabIndex = 217
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "SENSOR"
        '
        'CmdCLRTare
        '
        Me.CmdCLRTare.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdCLRTare.Location = New System.Drawing.Point(146, 8)
        Me.CmdCLRTare.Name = "CmdCLRTare"
        Me.CmdCLRTare.Size = New System.Drawing.Size(131, 29)
        Me.CmdCLRTare.TabIndex = 244
        Me.CmdCLRTare.Text = "Clear "
        Me.CmdCLRTare.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(18, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 20)
        Me.Label11.TabIndex = 241
        Me.Label11.Text = "Correction"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(18, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 20)
        Me.Label10.TabIndex = 240
        Me.Label10.Text = "Set Point"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "TARE  "
        '
        'Tare
        '
        Me.Tare.DecimalPlaces = 3
        Me.Tare.Location = New System.Drawing.Point(122, 50)
        Me.Tare.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Tare.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.Tare.Name = "Tare"
        Me.Tare.Size = New System.Drawing.Size(154, 23)
        Me.Tare.TabIndex = 238
        Me.Tare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(17, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(187, 20)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "User Trim Button Lock"
        '
        'data
        '
        Me.data.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data.Controls.Add(Me.lblprocessUnits)
        Me.data.Controls.Add(Me.Label32)
        Me.data.Controls.Add(Me.lblProcess)
        Me.data.Controls.Add(Me.lblOutputSignalUnits)
        Me.data.Controls.Add(Me.Label31)
        Me.data.Controls.Add(Me.Label30)
        Me.data.Controls.Add(Me.Label1)
        Me.data.Controls.Add(Me.PanelMonitor)
        Me.data.Controls.Add(Me.Label24)
        Me.data.Controls.Add(Me.lbFilteredSignal)
        Me.data.Controls.Add(Me.Label21)
        Me.data.Controls.Add(Me.lblPerOut)
        Me.data.Controls.Add(Me.lblOutSignal)
        Me.data.Controls.Add(Me.lblInSignal)
        Me.data.Controls.Add(Me.Label23)
        Me.data.Controls.Add(Me.Label22)
        Me.data.Controls.Add(Me.Label20)
        Me.data.Location = New System.Drawing.Point(682, 29)
        Me.data.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(197, 487)
        Me.data.TabIndex = 185
        '
        'lblprocessUnits
        '
        Me.lblprocessUnits.AutoSize = True
        Me.lblprocessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprocessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblprocessUnits.Location = New System.Drawing.Point(156, 178)
        Me.lblprocessUnits.Name = "lblprocessUnits"
        Me.lblprocessUnits.Size = New System.Drawing.Size(30, 16)
        Me.lblprocessUnits.TabIndex = 165
        Me.lblprocessUnits.Text = "mV"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 151)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 164
        Me.Label32.Text = "Process "
        '
        'lblProcess
        '
        Me.lblProcess.BackColor = System.Drawing.Color.Black
        Me.lblProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProcess.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblProcess.Location = New System.Drawing.Point(30, 170)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(120, 30)
        Me.lblProcess.TabIndex = 163
        Me.lblProcess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOutputSignalUnits
        '
        Me.lblOutputSignalUnits.AutoSize = True
        Me.lblOutputSignalUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputSignalUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOutputSignalUnits.Location = New System.Drawing.Point(155, 296)
        Me.lblOutputSignalUnits.Name = "lblOutputSignalUnits"
        Me.lblOutputSignalUnits.Size = New System.Drawing.Size(21, 16)
        Me.lblOutputSignalUnits.TabIndex = 162
        Me.lblOutputSignalUnits.Text = "%"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label31.Location = New System.Drawing.Point(155, 231)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(21, 16)
        Me.Label31.TabIndex = 161
        Me.Label31.Text = "%"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label30.Location = New System.Drawing.Point(155, 119)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 16)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = "mV"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(155, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 16)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "mV"
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(3, 337)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(185, 139)
        Me.PanelMonitor.TabIndex = 158
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(18, 57)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(2, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(181, 32)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.White
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(103, 54)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(24, 24)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(103, 54)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(24, 24)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 92)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(146, 16)
        Me.Label24.TabIndex = 153
        Me.Label24.Text = "Filtered Input Signal"
        '
        'lbFilteredSignal
        '
        Me.lbFilteredSignal.BackColor = System.Drawing.Color.Black
        Me.lbFilteredSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbFilteredSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFilteredSignal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lbFilteredSignal.Location = New System.Drawing.Point(30, 110)
        Me.lbFilteredSignal.Name = "lbFilteredSignal"
        Me.lbFilteredSignal.Size = New System.Drawing.Size(120, 30)
        Me.lbFilteredSignal.TabIndex = 152
        Me.lbFilteredSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 273)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Output Signal"
        '
        'lblPerOut
        '
        Me.lblPerOut.BackColor = System.Drawing.Color.Black
        Me.lblPerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblPerOut.Location = New System.Drawing.Point(30, 230)
        Me.lblPerOut.Name = "lblPerOut"
        Me.lblPerOut.Size = New System.Drawing.Size(120, 30)
        Me.lblPerOut.TabIndex = 150
        Me.lblPerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOutSignal
        '
        Me.lblOutSignal.BackColor = System.Drawing.Color.Black
        Me.lblOutSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOutSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutSignal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOutSignal.Location = New System.Drawing.Point(30, 290)
        Me.lblOutSignal.Name = "lblOutSignal"
        Me.lblOutSignal.Size = New System.Drawing.Size(120, 30)
        Me.lblOutSignal.TabIndex = 147
        Me.lblOutSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInSignal
        '
        Me.lblInSignal.BackColor = System.Drawing.Color.Black
        Me.lblInSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInSignal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblInSignal.Location = New System.Drawing.Point(30, 50)
        Me.lblInSignal.Name = "lblInSignal"
        Me.lblInSignal.Size = New System.Drawing.Size(120, 30)
        Me.lblInSignal.TabIndex = 146
        Me.lblInSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 210)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output Signal"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Input Signal"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 8)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(883, 25)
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retur" & _
    "n to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send conf" & _
    "iguration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retr" & _
    "ieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" & _
    "ave the current configuration to a file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load" & _
    " a configuration file into the editor." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from dev" & _
    "ice."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & _
    "emporarily save the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load " & _
    "temporarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an adj" & _
    "ustable rate."
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of syn" & _
    "c."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF docu" & _
    "ment which contains the instructions."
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
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.TareLock)
        Me.Panel2.Controls.Add(Me.ButtonLock)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(381, 405)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(295, 111)
        Me.Panel2.TabIndex = 192
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(47, 79)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 20)
        Me.Label29.TabIndex = 255
        Me.Label29.Text = "Remote Tare Lock"
        '
        'TareLock
        '
        Me.TareLock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TareLock.FormattingEnabled = True
        Me.TareLock.Items.AddRange(New Object() {"Off", "On"})
        Me.TareLock.Location = New System.Drawing.Point(210, 76)
        Me.TareLock.Name = "TareLock"
        Me.TareLock.Size = New System.Drawing.Size(59, 24)
        Me.TareLock.TabIndex = 254
        '
        'ButtonLock
        '
        Me.ButtonLock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ButtonLock.FormattingEnabled = True
        Me.ButtonLock.Items.AddRange(New Object() {"Off", "On"})
        Me.ButtonLock.Location = New System.Drawing.Point(210, 41)
        Me.ButtonLock.Name = "ButtonLock"
        Me.ButtonLock.Size = New System.Drawing.Size(59, 24)
        Me.ButtonLock.TabIndex = 249
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(287, 17)
        Me.Label12.TabIndex = 248
        Me.Label12.Text = "USER MANUAL FUNCTIONS"
        '
        'TareOffset
        '
        Me.TareOffset.DecimalPlaces = 3
        Me.TareOffset.Location = New System.Drawing.Point(165, 85)
        Me.TareOffset.Name = "TareOffset"
        Me.TareOffset.Size = New System.Drawing.Size(112, 23)
        Me.TareOffset.TabIndex = 253
        Me.TareOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 20)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "Tag"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(17, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 20)
        Me.Label14.TabIndex = 247
        Me.Label14.Text = "Range in"
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(17, 82)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(107, 20)
        Me.labelLiveCal.TabIndex = 246
        Me.labelLiveCal.Text = "Active Trim"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCal20mA.Location = New System.Drawing.Point(163, 105)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(61, 24)
        Me.cmdCal20mA.TabIndex = 245
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCal4mA.Location = New System.Drawing.Point(63, 105)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(61, 24)
        Me.cmdCal4mA.TabIndex = 244
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        '
        'ProcessOutHigh
        '
        Me.ProcessOutHigh.DecimalPlaces = 3
        Me.ProcessOutHigh.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.ProcessOutHigh.Location = New System.Drawing.Point(163, 52)
        Me.ProcessOutHigh.Maximum = New Decimal(New Integer() {38000, 0, 0, 196608})
        Me.ProcessOutHigh.Minimum = New Decimal(New Integer() {38000, 0, 0, -2147287040})
        Me.ProcessOutHigh.Name = "ProcessOutHigh"
        Me.ProcessOutHigh.Size = New System.Drawing.Size(113, 23)
        Me.ProcessOutHigh.TabIndex = 238
        Me.ProcessOutHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProcessOutLow
        '
        Me.ProcessOutLow.DecimalPlaces = 3
        Me.ProcessOutLow.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.ProcessOutLow.Location = New System.Drawing.Point(13, 52)
        Me.ProcessOutLow.Maximum = New Decimal(New Integer() {38000, 0, 0, 196608})
        Me.ProcessOutLow.Minimum = New Decimal(New Integer() {38000, 0, 0, -2147287040})
        Me.ProcessOutLow.Name = "ProcessOutLow"
        Me.ProcessOutLow.Size = New System.Drawing.Size(113, 23)
        Me.ProcessOutLow.TabIndex = 237
        Me.ProcessOutLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RadButtOut1BipolarVolts
        '
        Me.RadButtOut1BipolarVolts.AutoSize = True
        Me.RadButtOut1BipolarVolts.Location = New System.Drawing.Point(202, 37)
        Me.RadButtOut1BipolarVolts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1BipolarVolts.Name = "RadButtOut1BipolarVolts"
        Me.RadButtOut1BipolarVolts.Size = New System.Drawing.Size(46, 20)
        Me.RadButtOut1BipolarVolts.TabIndex = 2
        Me.RadButtOut1BipolarVolts.TabStop = True
        Me.RadButtOut1BipolarVolts.Text = "±V"
        Me.RadButtOut1BipolarVolts.UseVisualStyleBackColor = True
        '
        'lblOut1ProcessUnits
        '
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(118, 27)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(70, 16)
        Me.lblOut1ProcessUnits.TabIndex = 236
        Me.lblOut1ProcessUnits.Text = "%"
        '
        'RadButtOut1Volts
        '
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(130, 39)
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
        Me.RadButtOut1mA.Location = New System.Drawing.Point(52, 39)
        Me.RadButtOut1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut1mA.TabIndex = 0
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(131, 54)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "To"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(142, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        '
        'SignalOutHigh
        '
        Me.SignalOutHigh.DecimalPlaces = 3
        Me.SignalOutHigh.Location = New System.Drawing.Point(192, 71)
        Me.SignalOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutHigh.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutHigh.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutHigh.Name = "SignalOutHigh"
        Me.SignalOutHigh.Size = New System.Drawing.Size(83, 23)
        Me.SignalOutHigh.TabIndex = 226
        Me.SignalOutHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SignalOutLow
        '
        Me.SignalOutLow.DecimalPlaces = 3
        Me.SignalOutLow.Location = New System.Drawing.Point(40, 69)
        Me.SignalOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutLow.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutLow.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutLow.Name = "SignalOutLow"
        Me.SignalOutLow.Size = New System.Drawing.Size(84, 23)
        Me.SignalOutLow.TabIndex = 225
        Me.SignalOutLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "RANGE"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.SensorModel)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblCalibFactor)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.CalibationFactor)
        Me.Panel3.Controls.Add(Me.lblSensorModel)
        Me.Panel3.Controls.Add(Me.lblBalance)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblSensitivityValue)
        Me.Panel3.Controls.Add(Me.mV_V_1)
        Me.Panel3.Controls.Add(Me.mV_1)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.SensorBalance)
        Me.Panel3.Controls.Add(Me.txtTagNumber1)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(8, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(366, 144)
        Me.Panel3.TabIndex = 193
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.cboRate)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Filter)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(8, 179)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(366, 34)
        Me.Panel4.TabIndex = 194
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.CmdCLRTare)
        Me.Panel5.Controls.Add(Me.Tare)
        Me.Panel5.Controls.Add(Me.TareOffset)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(380, 29)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(296, 118)
        Me.Panel5.TabIndex = 195
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ProcessOutLow)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.labelLiveCal)
        Me.Panel6.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panel6.Controls.Add(Me.cmdCal20mA)
        Me.Panel6.Controls.Add(Me.ProcessOutHigh)
        Me.Panel6.Controls.Add(Me.cmdCal4mA)
        Me.Panel6.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(381, 153)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(296, 137)
        Me.Panel6.TabIndex = 196
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.SignalOutLow)
        Me.Panel7.Controls.Add(Me.RadButtOut1BipolarVolts)
        Me.Panel7.Controls.Add(Me.SignalOutHigh)
        Me.Panel7.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.RadButtOut1mA)
        Me.Panel7.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(381, 297)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(295, 101)
        Me.Panel7.TabIndex = 197
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(751, 570)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 232
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'PanelCalInput
        '
        Me.PanelCalInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelCalInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCalInput.Controls.Add(Me.txt38mv)
        Me.PanelCalInput.Controls.Add(Me.txt18mV)
        Me.PanelCalInput.Controls.Add(Me.ButtonCal38mV)
        Me.PanelCalInput.Controls.Add(Me.ButtonCal18mV)
        Me.PanelCalInput.Controls.Add(Me.ButtonCal)
        Me.PanelCalInput.Controls.Add(Me.Label25)
        Me.PanelCalInput.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCalInput.Location = New System.Drawing.Point(7, 523)
        Me.PanelCalInput.Name = "PanelCalInput"
        Me.PanelCalInput.Size = New System.Drawing.Size(279, 131)
        Me.PanelCalInput.TabIndex = 231
        '
        'txt38mv
        '
        Me.txt38mv.BackColor = System.Drawing.Color.White
        Me.txt38mv.Location = New System.Drawing.Point(190, 52)
        Me.txt38mv.Name = "txt38mv"
        Me.txt38mv.ReadOnly = True
        Me.txt38mv.Size = New System.Drawing.Size(71, 20)
        Me.txt38mv.TabIndex = 125
        '
        'txt18mV
        '
        Me.txt18mV.BackColor = System.Drawing.Color.White
        Me.txt18mV.Location = New System.Drawing.Point(190, 22)
        Me.txt18mV.Name = "txt18mV"
        Me.txt18mV.ReadOnly = True
        Me.txt18mV.Size = New System.Drawing.Size(71, 20)
        Me.txt18mV.TabIndex = 124
        '
        'ButtonCal38mV
        '
        Me.ButtonCal38mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal38mV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal38mV.Location = New System.Drawing.Point(118, 53)
        Me.ButtonCal38mV.Name = "ButtonCal38mV"
        Me.ButtonCal38mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal38mV.TabIndex = 123
        Me.ButtonCal38mV.Text = "35 mV"
        Me.ButtonCal38mV.UseVisualStyleBackColor = False
        '
        'ButtonCal18mV
        '
        Me.ButtonCal18mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal18mV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal18mV.Location = New System.Drawing.Point(118, 22)
        Me.ButtonCal18mV.Name = "ButtonCal18mV"
        Me.ButtonCal18mV.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal18mV.TabIndex = 122
        Me.ButtonCal18mV.Text = "15 mV"
        Me.ButtonCal18mV.UseVisualStyleBackColor = False
        '
        'ButtonCal
        '
        Me.ButtonCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal.Location = New System.Drawing.Point(20, 22)
        Me.ButtonCal.Name = "ButtonCal"
        Me.ButtonCal.Size = New System.Drawing.Size(71, 48)
        Me.ButtonCal.TabIndex = 121
        Me.ButtonCal.Text = "SET CAL MODE"
        Me.ButtonCal.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(17, 106)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(161, 16)
        Me.Label25.TabIndex = 120
        Me.Label25.Text = " INPUT CALIBRATION"
        '
        'PanelCalOutput
        '
        Me.PanelCalOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelCalOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCalOutput.Controls.Add(Me.Label28)
        Me.PanelCalOutput.Controls.Add(Me.Label40)
        Me.PanelCalOutput.Controls.Add(Me.ButtonPreset10_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.txtCalSample_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonPreset0_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.TxtCalData_10_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.PanelCalOutput.Controls.Add(Me.TxtCalData_0_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonPreset0_5mA_1)
        Me.PanelCalOutput.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.PanelCalOutput.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonCal10_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonCal0_0V_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.PanelCalOutput.Controls.Add(Me.ButtonCal0_5mA_1)
        Me.PanelCalOutput.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCalOutput.Location = New System.Drawing.Point(292, 523)
        Me.PanelCalOutput.Name = "PanelCalOutput"
        Me.PanelCalOutput.Size = New System.Drawing.Size(439, 131)
        Me.PanelCalOutput.TabIndex = 230
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(25, 106)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 16)
        Me.Label28.TabIndex = 224
        Me.Label28.Text = "Preset Output"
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
        Me.ButtonPreset10_0V_1.Text = "SET 10_0 V"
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
        Me.ButtonPreset0_0V_1.Text = "SET 0_0 V"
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
        Me.ButtonPreset19_5mA_1.Text = "SET 19_5mA"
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
        Me.ButtonPreset0_5mA_1.Text = "SET 0_5mA"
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
        Me.ButtonCal10_0V_1.Location = New System.Drawing.Point(264, 72)
        Me.ButtonCal10_0V_1.Name = "ButtonCal10_0V_1"
        Me.ButtonCal10_0V_1.Size = New System.Drawing.Size(80, 20)
        Me.ButtonCal10_0V_1.TabIndex = 146
        Me.ButtonCal10_0V_1.Text = "10.0 V CAL"
        Me.ButtonCal10_0V_1.UseVisualStyleBackColor = False
        '
        'ButtonCal0_0V_1
        '
        Me.ButtonCal0_0V_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_0V_1.Location = New System.Drawing.Point(264, 51)
        Me.ButtonCal0_0V_1.Name = "ButtonCal0_0V_1"
        Me.ButtonCal0_0V_1.Size = New System.Drawing.Size(80, 20)
        Me.ButtonCal0_0V_1.TabIndex = 145
        Me.ButtonCal0_0V_1.Text = "0.0 V CAL"
        Me.ButtonCal0_0V_1.UseVisualStyleBackColor = False
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(264, 28)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(80, 20)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "19.5mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal0_5mA_1
        '
        Me.ButtonCal0_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0_5mA_1.Location = New System.Drawing.Point(264, 7)
        Me.ButtonCal0_5mA_1.Name = "ButtonCal0_5mA_1"
        Me.ButtonCal0_5mA_1.Size = New System.Drawing.Size(80, 20)
        Me.ButtonCal0_5mA_1.TabIndex = 143
        Me.ButtonCal0_5mA_1.Text = "0.5mA CAL"
        Me.ButtonCal0_5mA_1.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(751, 523)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 229
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(751, 615)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(108, 39)
        Me.ExitCal.TabIndex = 235
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'VALNOTRA1600B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(883, 668)
        Me.Controls.Add(Me.ExitCal)
        Me.Controls.Add(Me.ButtonFactoryReset)
        Me.Controls.Add(Me.PanelCalInput)
        Me.Controls.Add(Me.PanelCalOutput)
        Me.Controls.Add(Me.cmdReadCal)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.data)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1600B"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1600B - DIN RAIL MOUNTED BRIDGE CONDITIONER  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalibationFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.data.ResumeLayout(False)
        Me.data.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.TareOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PanelCalInput.ResumeLayout(False)
        Me.PanelCalInput.PerformLayout()
        Me.PanelCalOutput.ResumeLayout(False)
        Me.PanelCalOutput.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
