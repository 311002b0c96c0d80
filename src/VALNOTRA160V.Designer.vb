Partial Class VALNOTRA160V
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA160V))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.CH1_Panel = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Ch1ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Ch1HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CH1OutputSelect = New System.Windows.Forms.ComboBox()
        Me.Ch1Lowrange = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CH1highSignal = New System.Windows.Forms.NumericUpDown()
        Me.CH1SignalLow = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CH1_Out_Panel = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.data_ch1_mA = New System.Windows.Forms.Label()
        Me.data_ch2_mA = New System.Windows.Forms.Label()
        Me.Ch2_out_panel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.PanelTag = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.lblLinkPosition = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.SignalLow = New System.Windows.Forms.NumericUpDown()
        Me.LK1Signalhigh = New System.Windows.Forms.NumericUpDown()
        Me.CH2_Panel = New System.Windows.Forms.Panel()
        Me.PanelLink4 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Lk4Source = New System.Windows.Forms.ComboBox()
        Me.LK4ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LK4HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LK4Signalhigh = New System.Windows.Forms.NumericUpDown()
        Me.LK4SignalLow = New System.Windows.Forms.NumericUpDown()
        Me.LK4LowRange = New System.Windows.Forms.NumericUpDown()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.PanelLink3 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Lk3Source = New System.Windows.Forms.ComboBox()
        Me.LK3ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LK3HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LK3Signalhigh = New System.Windows.Forms.NumericUpDown()
        Me.LK3SignalLow = New System.Windows.Forms.NumericUpDown()
        Me.LK3LowRange = New System.Windows.Forms.NumericUpDown()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.PanelLink2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Lk2Source = New System.Windows.Forms.ComboBox()
        Me.LK2ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LK2HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LK2Signalhigh = New System.Windows.Forms.NumericUpDown()
        Me.LK2SignalLow = New System.Windows.Forms.NumericUpDown()
        Me.LK2LowRange = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PanelLink1 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Lk1Source = New System.Windows.Forms.ComboBox()
        Me.LK1ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LK1HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LK1LowRange = New System.Windows.Forms.NumericUpDown()
        Me.Panel_sensor_data = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.data_deltaT = New System.Windows.Forms.Label()
        Me.data_dew_point = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.data_Tamb = New System.Windows.Forms.Label()
        Me.data_RH = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanelOffset = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TemperatureOffset = New System.Windows.Forms.NumericUpDown()
        Me.HumidityOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelCalibration = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SaveCal = New System.Windows.Forms.Button()
        Me.Panel_CH2_Cal = New System.Windows.Forms.Panel()
        Me.TxtCalData_20mA_CH2 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH2 = New System.Windows.Forms.TextBox()
        Me.CalCH2_10V = New System.Windows.Forms.Button()
        Me.CalCH2_0V = New System.Windows.Forms.Button()
        Me.LoadCal = New System.Windows.Forms.Button()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Preset_10V = New System.Windows.Forms.Button()
        Me.Preset_0V = New System.Windows.Forms.Button()
        Me.TxtCalData_20mA_CH1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH1 = New System.Windows.Forms.TextBox()
        Me.CalCH1_10V = New System.Windows.Forms.Button()
        Me.CalCH1_0V = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFullCH2 = New System.Windows.Forms.Panel()
        Me.TextBoxType = New System.Windows.Forms.TextBox()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CH1_Panel.SuspendLayout()
        CType(Me.Ch1ErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ch1HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ch1Lowrange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CH1highSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CH1SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CH1_Out_Panel.SuspendLayout()
        Me.Ch2_out_panel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelTag.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK1Signalhigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CH2_Panel.SuspendLayout()
        Me.PanelLink4.SuspendLayout()
        CType(Me.LK4ErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK4HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK4Signalhigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK4SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK4LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLink3.SuspendLayout()
        CType(Me.LK3ErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK3HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK3Signalhigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK3SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK3LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLink2.SuspendLayout()
        CType(Me.LK2ErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK2HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK2Signalhigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK2SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK2LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLink1.SuspendLayout()
        CType(Me.LK1ErrorSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK1HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LK1LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_sensor_data.SuspendLayout()
        Me.PanelOffset.SuspendLayout()
        CType(Me.TemperatureOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HumidityOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCalibration.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_CH2_Cal.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(6, 24)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(184, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CH1_Panel
        '
        Me.CH1_Panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CH1_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_Panel.Controls.Add(Me.Label31)
        Me.CH1_Panel.Controls.Add(Me.Ch1ErrorSignal)
        Me.CH1_Panel.Controls.Add(Me.Label28)
        Me.CH1_Panel.Controls.Add(Me.Label26)
        Me.CH1_Panel.Controls.Add(Me.Ch1HighRange)
        Me.CH1_Panel.Controls.Add(Me.Label21)
        Me.CH1_Panel.Controls.Add(Me.Label13)
        Me.CH1_Panel.Controls.Add(Me.Label7)
        Me.CH1_Panel.Controls.Add(Me.CH1OutputSelect)
        Me.CH1_Panel.Controls.Add(Me.Ch1Lowrange)
        Me.CH1_Panel.Controls.Add(Me.Label18)
        Me.CH1_Panel.Controls.Add(Me.Label17)
        Me.CH1_Panel.Controls.Add(Me.CH1highSignal)
        Me.CH1_Panel.Controls.Add(Me.CH1SignalLow)
        Me.CH1_Panel.Controls.Add(Me.Label5)
        Me.CH1_Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH1_Panel.Location = New System.Drawing.Point(10, 54)
        Me.CH1_Panel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CH1_Panel.Name = "CH1_Panel"
        Me.CH1_Panel.Size = New System.Drawing.Size(797, 54)
        Me.CH1_Panel.TabIndex = 182
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(748, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 16)
        Me.Label31.TabIndex = 212
        Me.Label31.Text = "V"
        '
        'Ch1ErrorSignal
        '
        Me.Ch1ErrorSignal.BackColor = System.Drawing.Color.White
        Me.Ch1ErrorSignal.DecimalPlaces = 2
        Me.Ch1ErrorSignal.Location = New System.Drawing.Point(657, 28)
        Me.Ch1ErrorSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Ch1ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Ch1ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.Ch1ErrorSignal.Name = "Ch1ErrorSignal"
        Me.Ch1ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.Ch1ErrorSignal.TabIndex = 211
        Me.Ch1ErrorSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ch1ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(651, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 16)
        Me.Label28.TabIndex = 210
        Me.Label28.Text = "Error Signal"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(291, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 16)
        Me.Label26.TabIndex = 209
        Me.Label26.Text = "to"
        '
        'Ch1HighRange
        '
        Me.Ch1HighRange.BackColor = System.Drawing.Color.White
        Me.Ch1HighRange.DecimalPlaces = 1
        Me.Ch1HighRange.Location = New System.Drawing.Point(317, 29)
        Me.Ch1HighRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Ch1HighRange.Name = "Ch1HighRange"
        Me.Ch1HighRange.Size = New System.Drawing.Size(67, 22)
        Me.Ch1HighRange.TabIndex = 208
        Me.Ch1HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ch1HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(432, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 16)
        Me.Label21.TabIndex = 207
        Me.Label21.Text = "Signal"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(215, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 16)
        Me.Label13.TabIndex = 204
        Me.Label13.Text = "Set Range"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(145, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 16)
        Me.Label7.TabIndex = 203
        Me.Label7.Text = "Source"
        '
        'CH1OutputSelect
        '
        Me.CH1OutputSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CH1OutputSelect.FormattingEnabled = True
        Me.CH1OutputSelect.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.CH1OutputSelect.Location = New System.Drawing.Point(74, 27)
        Me.CH1OutputSelect.Name = "CH1OutputSelect"
        Me.CH1OutputSelect.Size = New System.Drawing.Size(127, 24)
        Me.CH1OutputSelect.TabIndex = 202
        '
        'Ch1Lowrange
        '
        Me.Ch1Lowrange.BackColor = System.Drawing.Color.White
        Me.Ch1Lowrange.DecimalPlaces = 1
        Me.Ch1Lowrange.Location = New System.Drawing.Point(218, 29)
        Me.Ch1Lowrange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Ch1Lowrange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.Ch1Lowrange.Name = "Ch1Lowrange"
        Me.Ch1Lowrange.Size = New System.Drawing.Size(67, 22)
        Me.Ch1Lowrange.TabIndex = 201
        Me.Ch1Lowrange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(490, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 16)
        Me.Label18.TabIndex = 200
        Me.Label18.Text = "V"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(512, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 16)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "to"
        '
        'CH1highSignal
        '
        Me.CH1highSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CH1highSignal.DecimalPlaces = 2
        Me.CH1highSignal.Enabled = False
        Me.CH1highSignal.Location = New System.Drawing.Point(539, 29)
        Me.CH1highSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CH1highSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.CH1highSignal.Name = "CH1highSignal"
        Me.CH1highSignal.Size = New System.Drawing.Size(67, 22)
        Me.CH1highSignal.TabIndex = 196
        Me.CH1highSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CH1highSignal.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'CH1SignalLow
        '
        Me.CH1SignalLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CH1SignalLow.DecimalPlaces = 2
        Me.CH1SignalLow.Enabled = False
        Me.CH1SignalLow.Location = New System.Drawing.Point(435, 29)
        Me.CH1SignalLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CH1SignalLow.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.CH1SignalLow.Name = "CH1SignalLow"
        Me.CH1SignalLow.Size = New System.Drawing.Size(67, 22)
        Me.CH1SignalLow.TabIndex = 195
        Me.CH1SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CH1SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 188
        Me.Label5.Text = "CH1 Out"
        '
        'CH1_Out_Panel
        '
        Me.CH1_Out_Panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CH1_Out_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_Out_Panel.Controls.Add(Me.Label3)
        Me.CH1_Out_Panel.Controls.Add(Me.data_ch1_mA)
        Me.CH1_Out_Panel.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH1_Out_Panel.Location = New System.Drawing.Point(523, 439)
        Me.CH1_Out_Panel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CH1_Out_Panel.Name = "CH1_Out_Panel"
        Me.CH1_Out_Panel.Size = New System.Drawing.Size(139, 63)
        Me.CH1_Out_Panel.TabIndex = 185
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "CH1 mA Out"
        '
        'data_ch1_mA
        '
        Me.data_ch1_mA.BackColor = System.Drawing.Color.White
        Me.data_ch1_mA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_ch1_mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_ch1_mA.ForeColor = System.Drawing.Color.Blue
        Me.data_ch1_mA.Location = New System.Drawing.Point(10, 30)
        Me.data_ch1_mA.Name = "data_ch1_mA"
        Me.data_ch1_mA.Size = New System.Drawing.Size(101, 22)
        Me.data_ch1_mA.TabIndex = 147
        Me.data_ch1_mA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'data_ch2_mA
        '
        Me.data_ch2_mA.BackColor = System.Drawing.Color.White
        Me.data_ch2_mA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_ch2_mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_ch2_mA.ForeColor = System.Drawing.Color.Blue
        Me.data_ch2_mA.Location = New System.Drawing.Point(13, 30)
        Me.data_ch2_mA.Name = "data_ch2_mA"
        Me.data_ch2_mA.Size = New System.Drawing.Size(101, 22)
        Me.data_ch2_mA.TabIndex = 148
        Me.data_ch2_mA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ch2_out_panel
        '
        Me.Ch2_out_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Ch2_out_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ch2_out_panel.Controls.Add(Me.Label4)
        Me.Ch2_out_panel.Controls.Add(Me.data_ch2_mA)
        Me.Ch2_out_panel.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ch2_out_panel.Location = New System.Drawing.Point(668, 439)
        Me.Ch2_out_panel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Ch2_out_panel.Name = "Ch2_out_panel"
        Me.Ch2_out_panel.Size = New System.Drawing.Size(139, 63)
        Me.Ch2_out_panel.TabIndex = 186
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "CH2 mA Out"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator8, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator7, Me.ToolStripButtonHelp, Me.ToolStripSeparator9, Me.ToolStripWarning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(819, 25)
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retu" & _
    "rn to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sen" & _
    "d configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ret" & _
    "rieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sav" & _
    "e the current configuration to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Loa" & _
    "d a configuration file into the editor."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tem" & _
    "porarily save the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Loa" & _
    "d temporarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records proc" & _
    "ess data at an adjustable rate."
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
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF docum" & _
    "ent which contains the instructions."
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
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripWarning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.Red
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The devic" & _
    "e is out of sync."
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
        'PanelTag
        '
        Me.PanelTag.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTag.Controls.Add(Me.Label2)
        Me.PanelTag.Controls.Add(Me.txtTagNumber1)
        Me.PanelTag.Controls.Add(Me.PanelMonitor)
        Me.PanelTag.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTag.Location = New System.Drawing.Point(293, 385)
        Me.PanelTag.Name = "PanelTag"
        Me.PanelTag.Size = New System.Drawing.Size(514, 48)
        Me.PanelTag.TabIndex = 195
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 16)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "Tag Number"
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.Transparent
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(196, 3)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(313, 39)
        Me.PanelMonitor.TabIndex = 196
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(79, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Rate (Mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(172, 14)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 22)
        Me.ScanRate.TabIndex = 154
        Me.ScanRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.AutoSize = True
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMonitor.Location = New System.Drawing.Point(13, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(59, 16)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(247, 14)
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
        Me.ButtonHalt.Location = New System.Drawing.Point(279, 13)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 1000
        '
        'lblLinkPosition
        '
        Me.lblLinkPosition.AutoSize = True
        Me.lblLinkPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkPosition.Location = New System.Drawing.Point(7, 1)
        Me.lblLinkPosition.Name = "lblLinkPosition"
        Me.lblLinkPosition.Size = New System.Drawing.Size(229, 16)
        Me.lblLinkPosition.TabIndex = 189
        Me.lblLinkPosition.Text = "CH2 Out ( Switch Configurations)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(512, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 16)
        Me.Label30.TabIndex = 197
        Me.Label30.Text = "to"
        '
        'SignalLow
        '
        Me.SignalLow.BackColor = System.Drawing.Color.White
        Me.SignalLow.DecimalPlaces = 2
        Me.SignalLow.Enabled = False
        Me.SignalLow.Location = New System.Drawing.Point(434, 29)
        Me.SignalLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalLow.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.SignalLow.Name = "SignalLow"
        Me.SignalLow.Size = New System.Drawing.Size(67, 22)
        Me.SignalLow.TabIndex = 198
        Me.SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'LK1Signalhigh
        '
        Me.LK1Signalhigh.BackColor = System.Drawing.Color.White
        Me.LK1Signalhigh.DecimalPlaces = 2
        Me.LK1Signalhigh.Enabled = False
        Me.LK1Signalhigh.Location = New System.Drawing.Point(538, 29)
        Me.LK1Signalhigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK1Signalhigh.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK1Signalhigh.Name = "LK1Signalhigh"
        Me.LK1Signalhigh.Size = New System.Drawing.Size(67, 22)
        Me.LK1Signalhigh.TabIndex = 199
        Me.LK1Signalhigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK1Signalhigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'CH2_Panel
        '
        Me.CH2_Panel.BackColor = System.Drawing.Color.White
        Me.CH2_Panel.Controls.Add(Me.PanelLink4)
        Me.CH2_Panel.Controls.Add(Me.PanelLink3)
        Me.CH2_Panel.Controls.Add(Me.PanelLink2)
        Me.CH2_Panel.Controls.Add(Me.PanelLink1)
        Me.CH2_Panel.Controls.Add(Me.lblLinkPosition)
        Me.CH2_Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH2_Panel.Location = New System.Drawing.Point(8, 111)
        Me.CH2_Panel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CH2_Panel.Name = "CH2_Panel"
        Me.CH2_Panel.Size = New System.Drawing.Size(808, 268)
        Me.CH2_Panel.TabIndex = 183
        '
        'PanelLink4
        '
        Me.PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelLink4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink4.Controls.Add(Me.Label52)
        Me.PanelLink4.Controls.Add(Me.Label53)
        Me.PanelLink4.Controls.Add(Me.Lk4Source)
        Me.PanelLink4.Controls.Add(Me.LK4ErrorSignal)
        Me.PanelLink4.Controls.Add(Me.Label54)
        Me.PanelLink4.Controls.Add(Me.Label55)
        Me.PanelLink4.Controls.Add(Me.LK4HighRange)
        Me.PanelLink4.Controls.Add(Me.Label56)
        Me.PanelLink4.Controls.Add(Me.Label57)
        Me.PanelLink4.Controls.Add(Me.Label58)
        Me.PanelLink4.Controls.Add(Me.Label59)
        Me.PanelLink4.Controls.Add(Me.LK4Signalhigh)
        Me.PanelLink4.Controls.Add(Me.LK4SignalLow)
        Me.PanelLink4.Controls.Add(Me.LK4LowRange)
        Me.PanelLink4.Controls.Add(Me.Label60)
        Me.PanelLink4.Location = New System.Drawing.Point(1, 209)
        Me.PanelLink4.Name = "PanelLink4"
        Me.PanelLink4.Size = New System.Drawing.Size(798, 54)
        Me.PanelLink4.TabIndex = 217
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(10, 8)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(19, 16)
        Me.Label52.TabIndex = 190
        Me.Label52.Text = "D"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(749, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(18, 16)
        Me.Label53.TabIndex = 213
        Me.Label53.Text = "V"
        '
        'Lk4Source
        '
        Me.Lk4Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk4Source.FormattingEnabled = True
        Me.Lk4Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk4Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk4Source.Name = "Lk4Source"
        Me.Lk4Source.Size = New System.Drawing.Size(128, 24)
        Me.Lk4Source.TabIndex = 203
        '
        'LK4ErrorSignal
        '
        Me.LK4ErrorSignal.BackColor = System.Drawing.Color.White
        Me.LK4ErrorSignal.DecimalPlaces = 2
        Me.LK4ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK4ErrorSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK4ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK4ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK4ErrorSignal.Name = "LK4ErrorSignal"
        Me.LK4ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK4ErrorSignal.TabIndex = 212
        Me.LK4ErrorSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK4ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(652, 8)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 16)
        Me.Label54.TabIndex = 211
        Me.Label54.Text = "Error Signal"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(149, 8)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(57, 16)
        Me.Label55.TabIndex = 204
        Me.Label55.Text = "Source"
        '
        'LK4HighRange
        '
        Me.LK4HighRange.BackColor = System.Drawing.Color.White
        Me.LK4HighRange.DecimalPlaces = 1
        Me.LK4HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK4HighRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK4HighRange.Name = "LK4HighRange"
        Me.LK4HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK4HighRange.TabIndex = 209
        Me.LK4HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK4HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(433, 8)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 16)
        Me.Label56.TabIndex = 206
        Me.Label56.Text = "Signal "
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(293, 33)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(21, 16)
        Me.Label57.TabIndex = 210
        Me.Label57.Text = "to"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(491, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(18, 16)
        Me.Label58.TabIndex = 201
        Me.Label58.Text = "V"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(216, 8)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(81, 16)
        Me.Label59.TabIndex = 205
        Me.Label59.Text = "Set Range"
        '
        'LK4Signalhigh
        '
        Me.LK4Signalhigh.BackColor = System.Drawing.Color.White
        Me.LK4Signalhigh.DecimalPlaces = 2
        Me.LK4Signalhigh.Enabled = False
        Me.LK4Signalhigh.Location = New System.Drawing.Point(540, 29)
        Me.LK4Signalhigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK4Signalhigh.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK4Signalhigh.Name = "LK4Signalhigh"
        Me.LK4Signalhigh.Size = New System.Drawing.Size(67, 22)
        Me.LK4Signalhigh.TabIndex = 199
        Me.LK4Signalhigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK4Signalhigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'LK4SignalLow
        '
        Me.LK4SignalLow.BackColor = System.Drawing.Color.White
        Me.LK4SignalLow.DecimalPlaces = 2
        Me.LK4SignalLow.Enabled = False
        Me.LK4SignalLow.Location = New System.Drawing.Point(436, 29)
        Me.LK4SignalLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK4SignalLow.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK4SignalLow.Name = "LK4SignalLow"
        Me.LK4SignalLow.Size = New System.Drawing.Size(67, 22)
        Me.LK4SignalLow.TabIndex = 198
        Me.LK4SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK4SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'LK4LowRange
        '
        Me.LK4LowRange.BackColor = System.Drawing.Color.White
        Me.LK4LowRange.DecimalPlaces = 1
        Me.LK4LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK4LowRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK4LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK4LowRange.Name = "LK4LowRange"
        Me.LK4LowRange.Size = New System.Drawing.Size(67, 22)
        Me.LK4LowRange.TabIndex = 207
        Me.LK4LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(516, 29)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(21, 16)
        Me.Label60.TabIndex = 197
        Me.Label60.Text = "to"
        '
        'PanelLink3
        '
        Me.PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelLink3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink3.Controls.Add(Me.Label43)
        Me.PanelLink3.Controls.Add(Me.Label44)
        Me.PanelLink3.Controls.Add(Me.Lk3Source)
        Me.PanelLink3.Controls.Add(Me.LK3ErrorSignal)
        Me.PanelLink3.Controls.Add(Me.Label45)
        Me.PanelLink3.Controls.Add(Me.Label46)
        Me.PanelLink3.Controls.Add(Me.LK3HighRange)
        Me.PanelLink3.Controls.Add(Me.Label47)
        Me.PanelLink3.Controls.Add(Me.Label48)
        Me.PanelLink3.Controls.Add(Me.Label49)
        Me.PanelLink3.Controls.Add(Me.Label50)
        Me.PanelLink3.Controls.Add(Me.LK3Signalhigh)
        Me.PanelLink3.Controls.Add(Me.LK3SignalLow)
        Me.PanelLink3.Controls.Add(Me.LK3LowRange)
        Me.PanelLink3.Controls.Add(Me.Label51)
        Me.PanelLink3.Location = New System.Drawing.Point(1, 147)
        Me.PanelLink3.Name = "PanelLink3"
        Me.PanelLink3.Size = New System.Drawing.Size(798, 54)
        Me.PanelLink3.TabIndex = 216
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(10, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 16)
        Me.Label43.TabIndex = 190
        Me.Label43.Text = "C"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(749, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 16)
        Me.Label44.TabIndex = 213
        Me.Label44.Text = "V"
        '
        'Lk3Source
        '
        Me.Lk3Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk3Source.FormattingEnabled = True
        Me.Lk3Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk3Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk3Source.Name = "Lk3Source"
        Me.Lk3Source.Size = New System.Drawing.Size(128, 24)
        Me.Lk3Source.TabIndex = 203
        '
        'LK3ErrorSignal
        '
        Me.LK3ErrorSignal.BackColor = System.Drawing.Color.White
        Me.LK3ErrorSignal.DecimalPlaces = 2
        Me.LK3ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK3ErrorSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK3ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK3ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK3ErrorSignal.Name = "LK3ErrorSignal"
        Me.LK3ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK3ErrorSignal.TabIndex = 212
        Me.LK3ErrorSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK3ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(652, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 16)
        Me.Label45.TabIndex = 211
        Me.Label45.Text = "Error Signal"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(149, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(57, 16)
        Me.Label46.TabIndex = 204
        Me.Label46.Text = "Source"
        '
        'LK3HighRange
        '
        Me.LK3HighRange.BackColor = System.Drawing.Color.White
        Me.LK3HighRange.DecimalPlaces = 1
        Me.LK3HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK3HighRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK3HighRange.Name = "LK3HighRange"
        Me.LK3HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK3HighRange.TabIndex = 209
        Me.LK3HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK3HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(433, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(56, 16)
        Me.Label47.TabIndex = 206
        Me.Label47.Text = "Signal "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(293, 34)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(21, 16)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "to"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(491, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(18, 16)
        Me.Label49.TabIndex = 201
        Me.Label49.Text = "V"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(216, 8)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 16)
        Me.Label50.TabIndex = 205
        Me.Label50.Text = "Set Range"
        '
        'LK3Signalhigh
        '
        Me.LK3Signalhigh.BackColor = System.Drawing.Color.White
        Me.LK3Signalhigh.DecimalPlaces = 2
        Me.LK3Signalhigh.Enabled = False
        Me.LK3Signalhigh.Location = New System.Drawing.Point(540, 29)
        Me.LK3Signalhigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK3Signalhigh.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK3Signalhigh.Name = "LK3Signalhigh"
        Me.LK3Signalhigh.Size = New System.Drawing.Size(67, 22)
        Me.LK3Signalhigh.TabIndex = 199
        Me.LK3Signalhigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK3Signalhigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'LK3SignalLow
        '
        Me.LK3SignalLow.BackColor = System.Drawing.Color.White
        Me.LK3SignalLow.DecimalPlaces = 2
        Me.LK3SignalLow.Enabled = False
        Me.LK3SignalLow.Location = New System.Drawing.Point(436, 29)
        Me.LK3SignalLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK3SignalLow.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK3SignalLow.Name = "LK3SignalLow"
        Me.LK3SignalLow.Size = New System.Drawing.Size(67, 22)
        Me.LK3SignalLow.TabIndex = 198
        Me.LK3SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK3SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'LK3LowRange
        '
        Me.LK3LowRange.BackColor = System.Drawing.Color.White
        Me.LK3LowRange.DecimalPlaces = 1
        Me.LK3LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK3LowRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK3LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK3LowRange.Name = "LK3LowRange"
        Me.LK3LowRange.Size = New System.Drawing.Size(67, 22)
        Me.LK3LowRange.TabIndex = 207
        Me.LK3LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(516, 34)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(21, 16)
        Me.Label51.TabIndex = 197
        Me.Label51.Text = "to"
        '
        'PanelLink2
        '
        Me.PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelLink2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink2.Controls.Add(Me.Label34)
        Me.PanelLink2.Controls.Add(Me.Label35)
        Me.PanelLink2.Controls.Add(Me.Lk2Source)
        Me.PanelLink2.Controls.Add(Me.LK2ErrorSignal)
        Me.PanelLink2.Controls.Add(Me.Label36)
        Me.PanelLink2.Controls.Add(Me.Label37)
        Me.PanelLink2.Controls.Add(Me.LK2HighRange)
        Me.PanelLink2.Controls.Add(Me.Label38)
        Me.PanelLink2.Controls.Add(Me.Label39)
        Me.PanelLink2.Controls.Add(Me.Label40)
        Me.PanelLink2.Controls.Add(Me.Label41)
        Me.PanelLink2.Controls.Add(Me.LK2Signalhigh)
        Me.PanelLink2.Controls.Add(Me.LK2SignalLow)
        Me.PanelLink2.Controls.Add(Me.LK2LowRange)
        Me.PanelLink2.Controls.Add(Me.Label42)
        Me.PanelLink2.Location = New System.Drawing.Point(1, 81)
        Me.PanelLink2.Name = "PanelLink2"
        Me.PanelLink2.Size = New System.Drawing.Size(798, 54)
        Me.PanelLink2.TabIndex = 215
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(10, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 16)
        Me.Label34.TabIndex = 190
        Me.Label34.Text = "B"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(749, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 16)
        Me.Label35.TabIndex = 213
        Me.Label35.Text = "V"
        '
        'Lk2Source
        '
        Me.Lk2Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk2Source.FormattingEnabled = True
        Me.Lk2Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk2Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk2Source.Name = "Lk2Source"
        Me.Lk2Source.Size = New System.Drawing.Size(127, 24)
        Me.Lk2Source.TabIndex = 203
        '
        'LK2ErrorSignal
        '
        Me.LK2ErrorSignal.BackColor = System.Drawing.Color.White
        Me.LK2ErrorSignal.DecimalPlaces = 2
        Me.LK2ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK2ErrorSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK2ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK2ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK2ErrorSignal.Name = "LK2ErrorSignal"
        Me.LK2ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK2ErrorSignal.TabIndex = 212
        Me.LK2ErrorSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK2ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(652, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 16)
        Me.Label36.TabIndex = 211
        Me.Label36.Text = "Error Signal"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(149, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 16)
        Me.Label37.TabIndex = 204
        Me.Label37.Text = "Source"
        '
        'LK2HighRange
        '
        Me.LK2HighRange.BackColor = System.Drawing.Color.White
        Me.LK2HighRange.DecimalPlaces = 1
        Me.LK2HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK2HighRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK2HighRange.Name = "LK2HighRange"
        Me.LK2HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK2HighRange.TabIndex = 209
        Me.LK2HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK2HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(433, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 16)
        Me.Label38.TabIndex = 206
        Me.Label38.Text = "Signal "
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(293, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(21, 16)
        Me.Label39.TabIndex = 210
        Me.Label39.Text = "to"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(491, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(18, 16)
        Me.Label40.TabIndex = 201
        Me.Label40.Text = "V"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(216, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(81, 16)
        Me.Label41.TabIndex = 205
        Me.Label41.Text = "Set Range"
        '
        'LK2Signalhigh
        '
        Me.LK2Signalhigh.BackColor = System.Drawing.Color.White
        Me.LK2Signalhigh.DecimalPlaces = 2
        Me.LK2Signalhigh.Enabled = False
        Me.LK2Signalhigh.Location = New System.Drawing.Point(540, 29)
        Me.LK2Signalhigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK2Signalhigh.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK2Signalhigh.Name = "LK2Signalhigh"
        Me.LK2Signalhigh.Size = New System.Drawing.Size(67, 22)
        Me.LK2Signalhigh.TabIndex = 199
        Me.LK2Signalhigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK2Signalhigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'LK2SignalLow
        '
        Me.LK2SignalLow.BackColor = System.Drawing.Color.White
        Me.LK2SignalLow.DecimalPlaces = 2
        Me.LK2SignalLow.Enabled = False
        Me.LK2SignalLow.Location = New System.Drawing.Point(436, 29)
        Me.LK2SignalLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK2SignalLow.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK2SignalLow.Name = "LK2SignalLow"
        Me.LK2SignalLow.Size = New System.Drawing.Size(67, 22)
        Me.LK2SignalLow.TabIndex = 198
        Me.LK2SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK2SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'LK2LowRange
        '
        Me.LK2LowRange.BackColor = System.Drawing.Color.White
        Me.LK2LowRange.DecimalPlaces = 1
        Me.LK2LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK2LowRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK2LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK2LowRange.Name = "LK2LowRange"
        Me.LK2LowRange.Size = New System.Drawing.Size(67, 22)
        Me.LK2LowRange.TabIndex = 207
        Me.LK2LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(516, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(21, 16)
        Me.Label42.TabIndex = 197
        Me.Label42.Text = "to"
        '
        'PanelLink1
        '
        Me.PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelLink1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink1.Controls.Add(Me.Label33)
        Me.PanelLink1.Controls.Add(Me.Label32)
        Me.PanelLink1.Controls.Add(Me.Lk1Source)
        Me.PanelLink1.Controls.Add(Me.LK1ErrorSignal)
        Me.PanelLink1.Controls.Add(Me.Label29)
        Me.PanelLink1.Controls.Add(Me.Label8)
        Me.PanelLink1.Controls.Add(Me.LK1HighRange)
        Me.PanelLink1.Controls.Add(Me.Label20)
        Me.PanelLink1.Controls.Add(Me.Label27)
        Me.PanelLink1.Controls.Add(Me.Label19)
        Me.PanelLink1.Controls.Add(Me.Label14)
        Me.PanelLink1.Controls.Add(Me.LK1Signalhigh)
        Me.PanelLink1.Controls.Add(Me.SignalLow)
        Me.PanelLink1.Controls.Add(Me.LK1LowRange)
        Me.PanelLink1.Controls.Add(Me.Label30)
        Me.PanelLink1.Location = New System.Drawing.Point(3, 21)
        Me.PanelLink1.Name = "PanelLink1"
        Me.PanelLink1.Size = New System.Drawing.Size(796, 54)
        Me.PanelLink1.TabIndex = 214
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(18, 16)
        Me.Label33.TabIndex = 190
        Me.Label33.Text = "A"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(747, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 16)
        Me.Label32.TabIndex = 213
        Me.Label32.Text = "V"
        '
        'Lk1Source
        '
        Me.Lk1Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk1Source.FormattingEnabled = True
        Me.Lk1Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk1Source.Location = New System.Drawing.Point(73, 27)
        Me.Lk1Source.Name = "Lk1Source"
        Me.Lk1Source.Size = New System.Drawing.Size(127, 24)
        Me.Lk1Source.TabIndex = 203
        '
        'LK1ErrorSignal
        '
        Me.LK1ErrorSignal.BackColor = System.Drawing.Color.White
        Me.LK1ErrorSignal.DecimalPlaces = 2
        Me.LK1ErrorSignal.Location = New System.Drawing.Point(656, 28)
        Me.LK1ErrorSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK1ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK1ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK1ErrorSignal.Name = "LK1ErrorSignal"
        Me.LK1ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK1ErrorSignal.TabIndex = 212
        Me.LK1ErrorSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK1ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(650, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 16)
        Me.Label29.TabIndex = 211
        Me.Label29.Text = " Error Signal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(147, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.TabIndex = 204
        Me.Label8.Text = "Source"
        '
        'LK1HighRange
        '
        Me.LK1HighRange.BackColor = System.Drawing.Color.White
        Me.LK1HighRange.DecimalPlaces = 1
        Me.LK1HighRange.Location = New System.Drawing.Point(316, 29)
        Me.LK1HighRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK1HighRange.Name = "LK1HighRange"
        Me.LK1HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK1HighRange.TabIndex = 209
        Me.LK1HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LK1HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(431, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 206
        Me.Label20.Text = "Signal "
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(289, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 16)
        Me.Label27.TabIndex = 210
        Me.Label27.Text = "to"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(489, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 16)
        Me.Label19.TabIndex = 201
        Me.Label19.Text = "V"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(214, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 16)
        Me.Label14.TabIndex = 205
        Me.Label14.Text = "Set Range"
        '
        'LK1LowRange
        '
        Me.LK1LowRange.BackColor = System.Drawing.Color.White
        Me.LK1LowRange.DecimalPlaces = 1
        Me.LK1LowRange.Location = New System.Drawing.Point(217, 29)
        Me.LK1LowRange.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LK1LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK1LowRange.Name = "LK1LowRange"
        Me.LK1LowRange.Size = New System.Drawing.Size(67, 22)
        Me.LK1LowRange.TabIndex = 207
        Me.LK1LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_sensor_data
        '
        Me.Panel_sensor_data.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel_sensor_data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_sensor_data.Controls.Add(Me.Label16)
        Me.Panel_sensor_data.Controls.Add(Me.Label15)
        Me.Panel_sensor_data.Controls.Add(Me.data_deltaT)
        Me.Panel_sensor_data.Controls.Add(Me.data_dew_point)
        Me.Panel_sensor_data.Controls.Add(Me.Label6)
        Me.Panel_sensor_data.Controls.Add(Me.data_Tamb)
        Me.Panel_sensor_data.Controls.Add(Me.data_RH)
        Me.Panel_sensor_data.Controls.Add(Me.Label9)
        Me.Panel_sensor_data.Controls.Add(Me.Label10)
        Me.Panel_sensor_data.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_sensor_data.Location = New System.Drawing.Point(8, 438)
        Me.Panel_sensor_data.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel_sensor_data.Name = "Panel_sensor_data"
        Me.Panel_sensor_data.Size = New System.Drawing.Size(509, 63)
        Me.Panel_sensor_data.TabIndex = 197
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(409, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 15)
        Me.Label16.TabIndex = 193
        Me.Label16.Text = "(Ta - Tdp)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(285, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 15)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "Tdp (Dew point)"
        '
        'data_deltaT
        '
        Me.data_deltaT.BackColor = System.Drawing.Color.White
        Me.data_deltaT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_deltaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_deltaT.ForeColor = System.Drawing.Color.Blue
        Me.data_deltaT.Location = New System.Drawing.Point(401, 32)
        Me.data_deltaT.Name = "data_deltaT"
        Me.data_deltaT.Size = New System.Drawing.Size(94, 22)
        Me.data_deltaT.TabIndex = 191
        Me.data_deltaT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'data_dew_point
        '
        Me.data_dew_point.BackColor = System.Drawing.Color.White
        Me.data_dew_point.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_dew_point.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_dew_point.ForeColor = System.Drawing.Color.Blue
        Me.data_dew_point.Location = New System.Drawing.Point(290, 32)
        Me.data_dew_point.Name = "data_dew_point"
        Me.data_dew_point.Size = New System.Drawing.Size(94, 22)
        Me.data_dew_point.TabIndex = 190
        Me.data_dew_point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 16)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "Sensor Data"
        '
        'data_Tamb
        '
        Me.data_Tamb.BackColor = System.Drawing.Color.White
        Me.data_Tamb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_Tamb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_Tamb.ForeColor = System.Drawing.Color.Blue
        Me.data_Tamb.Location = New System.Drawing.Point(184, 31)
        Me.data_Tamb.Name = "data_Tamb"
        Me.data_Tamb.Size = New System.Drawing.Size(94, 22)
        Me.data_Tamb.TabIndex = 147
        Me.data_Tamb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'data_RH
        '
        Me.data_RH.BackColor = System.Drawing.Color.White
        Me.data_RH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_RH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.data_RH.ForeColor = System.Drawing.Color.Blue
        Me.data_RH.Location = New System.Drawing.Point(83, 31)
        Me.data_RH.Name = "data_RH"
        Me.data_RH.Size = New System.Drawing.Size(94, 22)
        Me.data_RH.TabIndex = 146
        Me.data_RH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(180, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Tamb"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(81, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "% RH"
        '
        'PanelOffset
        '
        Me.PanelOffset.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOffset.Controls.Add(Me.Label64)
        Me.PanelOffset.Controls.Add(Me.Label63)
        Me.PanelOffset.Controls.Add(Me.TemperatureOffset)
        Me.PanelOffset.Controls.Add(Me.HumidityOffset)
        Me.PanelOffset.Controls.Add(Me.Label12)
        Me.PanelOffset.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelOffset.Location = New System.Drawing.Point(8, 385)
        Me.PanelOffset.Name = "PanelOffset"
        Me.PanelOffset.Size = New System.Drawing.Size(279, 48)
        Me.PanelOffset.TabIndex = 198
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(137, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(21, 16)
        Me.Label64.TabIndex = 215
        Me.Label64.Text = "%"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(241, 22)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(23, 16)
        Me.Label63.TabIndex = 214
        Me.Label63.Text = "°C"
        '
        'TemperatureOffset
        '
        Me.TemperatureOffset.BackColor = System.Drawing.Color.White
        Me.TemperatureOffset.DecimalPlaces = 1
        Me.TemperatureOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TemperatureOffset.Location = New System.Drawing.Point(168, 20)
        Me.TemperatureOffset.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TemperatureOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TemperatureOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.TemperatureOffset.Name = "TemperatureOffset"
        Me.TemperatureOffset.Size = New System.Drawing.Size(67, 22)
        Me.TemperatureOffset.TabIndex = 211
        Me.TemperatureOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HumidityOffset
        '
        Me.HumidityOffset.BackColor = System.Drawing.Color.White
        Me.HumidityOffset.DecimalPlaces = 1
        Me.HumidityOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HumidityOffset.Location = New System.Drawing.Point(63, 20)
        Me.HumidityOffset.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HumidityOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HumidityOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.HumidityOffset.Name = "HumidityOffset"
        Me.HumidityOffset.Size = New System.Drawing.Size(67, 22)
        Me.HumidityOffset.TabIndex = 210
        Me.HumidityOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 16)
        Me.Label12.TabIndex = 191
        Me.Label12.Text = "Sensor Offset"
        '
        'PanelCalibration
        '
        Me.PanelCalibration.Controls.Add(Me.Panel1)
        Me.PanelCalibration.Location = New System.Drawing.Point(3, 506)
        Me.PanelCalibration.Name = "PanelCalibration"
        Me.PanelCalibration.Size = New System.Drawing.Size(813, 125)
        Me.PanelCalibration.TabIndex = 245
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SaveCal)
        Me.Panel1.Controls.Add(Me.Panel_CH2_Cal)
        Me.Panel1.Controls.Add(Me.LoadCal)
        Me.Panel1.Controls.Add(Me.txtCalSample)
        Me.Panel1.Controls.Add(Me.cmdReadCal)
        Me.Panel1.Controls.Add(Me.ButtonFactoryReset)
        Me.Panel1.Controls.Add(Me.ExitCal)
        Me.Panel1.Controls.Add(Me.Preset_10V)
        Me.Panel1.Controls.Add(Me.Preset_0V)
        Me.Panel1.Controls.Add(Me.TxtCalData_20mA_CH1)
        Me.Panel1.Controls.Add(Me.TxtCalData_4mA_CH1)
        Me.Panel1.Controls.Add(Me.CalCH1_10V)
        Me.Panel1.Controls.Add(Me.CalCH1_0V)
        Me.Panel1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 117)
        Me.Panel1.TabIndex = 240
        '
        'SaveCal
        '
        Me.SaveCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SaveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveCal.Location = New System.Drawing.Point(124, 61)
        Me.SaveCal.Name = "SaveCal"
        Me.SaveCal.Size = New System.Drawing.Size(53, 24)
        Me.SaveCal.TabIndex = 248
        Me.SaveCal.Text = "Save"
        Me.SaveCal.UseVisualStyleBackColor = False
        '
        'Panel_CH2_Cal
        '
        Me.Panel_CH2_Cal.Controls.Add(Me.TxtCalData_20mA_CH2)
        Me.Panel_CH2_Cal.Controls.Add(Me.TxtCalData_4mA_CH2)
        Me.Panel_CH2_Cal.Controls.Add(Me.CalCH2_10V)
        Me.Panel_CH2_Cal.Controls.Add(Me.CalCH2_0V)
        Me.Panel_CH2_Cal.Location = New System.Drawing.Point(290, 3)
        Me.Panel_CH2_Cal.Name = "Panel_CH2_Cal"
        Me.Panel_CH2_Cal.Size = New System.Drawing.Size(192, 62)
        Me.Panel_CH2_Cal.TabIndex = 235
        '
        'TxtCalData_20mA_CH2
        '
        Me.TxtCalData_20mA_CH2.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_20mA_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_20mA_CH2.Location = New System.Drawing.Point(111, 33)
        Me.TxtCalData_20mA_CH2.Name = "TxtCalData_20mA_CH2"
        Me.TxtCalData_20mA_CH2.ReadOnly = True
        Me.TxtCalData_20mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_20mA_CH2.TabIndex = 232
        '
        'TxtCalData_4mA_CH2
        '
        Me.TxtCalData_4mA_CH2.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_4mA_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_4mA_CH2.Location = New System.Drawing.Point(111, 6)
        Me.TxtCalData_4mA_CH2.Name = "TxtCalData_4mA_CH2"
        Me.TxtCalData_4mA_CH2.ReadOnly = True
        Me.TxtCalData_4mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4mA_CH2.TabIndex = 231
        '
        'CalCH2_10V
        '
        Me.CalCH2_10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CalCH2_10V.Location = New System.Drawing.Point(9, 32)
        Me.CalCH2_10V.Name = "CalCH2_10V"
        Me.CalCH2_10V.Size = New System.Drawing.Size(96, 24)
        Me.CalCH2_10V.TabIndex = 230
        Me.CalCH2_10V.Text = "CH2 10V Cal"
        Me.CalCH2_10V.UseVisualStyleBackColor = False
        '
        'CalCH2_0V
        '
        Me.CalCH2_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CalCH2_0V.Location = New System.Drawing.Point(9, 4)
        Me.CalCH2_0V.Name = "CalCH2_0V"
        Me.CalCH2_0V.Size = New System.Drawing.Size(96, 24)
        Me.CalCH2_0V.TabIndex = 229
        Me.CalCH2_0V.Text = "CH2 0V CAL"
        Me.CalCH2_0V.UseVisualStyleBackColor = False
        '
        'LoadCal
        '
        Me.LoadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.LoadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCal.Location = New System.Drawing.Point(124, 88)
        Me.LoadCal.Name = "LoadCal"
        Me.LoadCal.Size = New System.Drawing.Size(53, 24)
        Me.LoadCal.TabIndex = 247
        Me.LoadCal.Text = "Load"
        Me.LoadCal.UseVisualStyleBackColor = False
        '
        'txtCalSample
        '
        Me.txtCalSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalSample.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(13, 63)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(99, 32)
        Me.txtCalSample.TabIndex = 226
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(258, 88)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(57, 24)
        Me.cmdReadCal.TabIndex = 244
        Me.cmdReadCal.Text = "Read"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(184, 88)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(62, 24)
        Me.ButtonFactoryReset.TabIndex = 245
        Me.ButtonFactoryReset.Text = "Reset"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(340, 88)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(79, 24)
        Me.ExitCal.TabIndex = 246
        Me.ExitCal.Text = "Exit "
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Preset_10V
        '
        Me.Preset_10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Preset_10V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_10V.Location = New System.Drawing.Point(13, 34)
        Me.Preset_10V.Name = "Preset_10V"
        Me.Preset_10V.Size = New System.Drawing.Size(74, 24)
        Me.Preset_10V.TabIndex = 228
        Me.Preset_10V.Text = " Set 10V"
        Me.Preset_10V.UseVisualStyleBackColor = False
        '
        'Preset_0V
        '
        Me.Preset_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Preset_0V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_0V.Location = New System.Drawing.Point(13, 7)
        Me.Preset_0V.Name = "Preset_0V"
        Me.Preset_0V.Size = New System.Drawing.Size(74, 24)
        Me.Preset_0V.TabIndex = 227
        Me.Preset_0V.Text = "Set 0V"
        Me.Preset_0V.UseVisualStyleBackColor = False
        '
        'TxtCalData_20mA_CH1
        '
        Me.TxtCalData_20mA_CH1.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_20mA_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_20mA_CH1.Location = New System.Drawing.Point(215, 35)
        Me.TxtCalData_20mA_CH1.Name = "TxtCalData_20mA_CH1"
        Me.TxtCalData_20mA_CH1.ReadOnly = True
        Me.TxtCalData_20mA_CH1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_20mA_CH1.TabIndex = 225
        '
        'TxtCalData_4mA_CH1
        '
        Me.TxtCalData_4mA_CH1.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_4mA_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_4mA_CH1.Location = New System.Drawing.Point(216, 9)
        Me.TxtCalData_4mA_CH1.Name = "TxtCalData_4mA_CH1"
        Me.TxtCalData_4mA_CH1.ReadOnly = True
        Me.TxtCalData_4mA_CH1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCalData_4mA_CH1.TabIndex = 224
        '
        'CalCH1_10V
        '
        Me.CalCH1_10V.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CalCH1_10V.Location = New System.Drawing.Point(111, 33)
        Me.CalCH1_10V.Name = "CalCH1_10V"
        Me.CalCH1_10V.Size = New System.Drawing.Size(96, 24)
        Me.CalCH1_10V.TabIndex = 223
        Me.CalCH1_10V.Text = "CH1 10V CAL"
        Me.CalCH1_10V.UseVisualStyleBackColor = False
        '
        'CalCH1_0V
        '
        Me.CalCH1_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CalCH1_0V.Location = New System.Drawing.Point(111, 5)
        Me.CalCH1_0V.Name = "CalCH1_0V"
        Me.CalCH1_0V.Size = New System.Drawing.Size(96, 24)
        Me.CalCH1_0V.TabIndex = 222
        Me.CalCH1_0V.Text = "CH1 0V CAL"
        Me.CalCH1_0V.UseVisualStyleBackColor = False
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
        'PanelFullCH2
        '
        Me.PanelFullCH2.BackColor = System.Drawing.Color.White
        Me.PanelFullCH2.Location = New System.Drawing.Point(3, 110)
        Me.PanelFullCH2.Name = "PanelFullCH2"
        Me.PanelFullCH2.Size = New System.Drawing.Size(816, 269)
        Me.PanelFullCH2.TabIndex = 246
        '
        'TextBoxType
        '
        Me.TextBoxType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxType.Location = New System.Drawing.Point(10, 28)
        Me.TextBoxType.Name = "TextBoxType"
        Me.TextBoxType.Size = New System.Drawing.Size(797, 22)
        Me.TextBoxType.TabIndex = 247
        '
        'VALNOTRA160V
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(819, 633)
        Me.Controls.Add(Me.TextBoxType)
        Me.Controls.Add(Me.CH2_Panel)
        Me.Controls.Add(Me.PanelFullCH2)
        Me.Controls.Add(Me.PanelOffset)
        Me.Controls.Add(Me.Panel_sensor_data)
        Me.Controls.Add(Me.PanelTag)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.CH1_Panel)
        Me.Controls.Add(Me.CH1_Out_Panel)
        Me.Controls.Add(Me.Ch2_out_panel)
        Me.Controls.Add(Me.PanelCalibration)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA160V"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA160 I Dual Channel Humidity transmitter"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CH1_Panel.ResumeLayout(False)
        Me.CH1_Panel.PerformLayout()
        CType(Me.Ch1ErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ch1HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ch1Lowrange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CH1highSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CH1SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CH1_Out_Panel.ResumeLayout(False)
        Me.CH1_Out_Panel.PerformLayout()
        Me.Ch2_out_panel.ResumeLayout(False)
        Me.Ch2_out_panel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelTag.ResumeLayout(False)
        Me.PanelTag.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK1Signalhigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CH2_Panel.ResumeLayout(False)
        Me.CH2_Panel.PerformLayout()
        Me.PanelLink4.ResumeLayout(False)
        Me.PanelLink4.PerformLayout()
        CType(Me.LK4ErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK4HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK4Signalhigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK4SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK4LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLink3.ResumeLayout(False)
        Me.PanelLink3.PerformLayout()
        CType(Me.LK3ErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK3HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK3Signalhigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK3SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK3LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLink2.ResumeLayout(False)
        Me.PanelLink2.PerformLayout()
        CType(Me.LK2ErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK2HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK2Signalhigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK2SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK2LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLink1.ResumeLayout(False)
        Me.PanelLink1.PerformLayout()
        CType(Me.LK1ErrorSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK1HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LK1LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_sensor_data.ResumeLayout(False)
        Me.Panel_sensor_data.PerformLayout()
        Me.PanelOffset.ResumeLayout(False)
        Me.PanelOffset.PerformLayout()
        CType(Me.TemperatureOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HumidityOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCalibration.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_CH2_Cal.ResumeLayout(False)
        Me.Panel_CH2_Cal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
