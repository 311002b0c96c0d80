Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA162))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel_Channel1 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Ch1High = New System.Windows.Forms.NumericUpDown()
        Me.Ch1Low = New System.Windows.Forms.NumericUpDown()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Ch1Select = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ch1FullHigh = New System.Windows.Forms.TextBox()
        Me.Ch1FullLow = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelProcessData = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Tamb_DataF = New System.Windows.Forms.Label()
        Me.DewPointF = New System.Windows.Forms.Label()
        Me.Tdiff_data_F = New System.Windows.Forms.Label()
        Me.Ch2LabelOut = New System.Windows.Forms.Label()
        Me.Ch1LabelOut = New System.Windows.Forms.Label()
        Me.CH2_Data = New System.Windows.Forms.Label()
        Me.CH1_data = New System.Windows.Forms.Label()
        Me.Tdiff_data_c = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DewPointC = New System.Windows.Forms.Label()
        Me.Tamb_DataC = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RH_data = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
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
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Channel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Ch2High = New System.Windows.Forms.NumericUpDown()
        Me.Ch2Low = New System.Windows.Forms.NumericUpDown()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Ch2Select = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Ch2FullHigh = New System.Windows.Forms.TextBox()
        Me.Ch2FullLow = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelTagDate = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEMPAlignmentselect = New System.Windows.Forms.ComboBox()
        Me.RHAlignmentSelect = New System.Windows.Forms.ComboBox()
        Me.SetDate = New System.Windows.Forms.Button()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.VALNOTRA162_Tag = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PanelRHAlignment = New System.Windows.Forms.Panel()
        Me.RHHighPoint = New System.Windows.Forms.NumericUpDown()
        Me.RHLowPoint = New System.Windows.Forms.NumericUpDown()
        Me.ClrRHAlign = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SetRHUserhigh = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.RHalignCalhigh = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SetRHUserLow = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.RHalignCalLow = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelTemperatureAlignment = New System.Windows.Forms.Panel()
        Me.TempHighpoint = New System.Windows.Forms.NumericUpDown()
        Me.TempLowPoint = New System.Windows.Forms.NumericUpDown()
        Me.ClrTempAlign = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SetTempUserHigh = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TempAlignCalHigh = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SetTempUserLow = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TempAlignCalLow = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Cal150R = New System.Windows.Forms.Button()
        Me.txtCal150R = New System.Windows.Forms.TextBox()
        Me.txtCal100R = New System.Windows.Forms.TextBox()
        Me.Cal100R = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtCalSampleCH2 = New System.Windows.Forms.TextBox()
        Me.PresetCH2_20mA = New System.Windows.Forms.Button()
        Me.PresetCH2_4mA = New System.Windows.Forms.Button()
        Me.TxtCalData_20mA_CH2 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH2 = New System.Windows.Forms.TextBox()
        Me.CalCH2_20mA = New System.Windows.Forms.Button()
        Me.CalCH2_4mA = New System.Windows.Forms.Button()
        Me.txtCalSampleCH1 = New System.Windows.Forms.TextBox()
        Me.PresetCH1_20mA = New System.Windows.Forms.Button()
        Me.PresetCH1_4mA = New System.Windows.Forms.Button()
        Me.TxtCalData_20mA_CH1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH1 = New System.Windows.Forms.TextBox()
        Me.CalCH1_20mA = New System.Windows.Forms.Button()
        Me.CalCH1_4mA = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Channel1.SuspendLayout()
        CType(Me.Ch1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ch1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProcessData.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_Channel2.SuspendLayout()
        CType(Me.Ch2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ch2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTagDate.SuspendLayout()
        Me.PanelRHAlignment.SuspendLayout()
        CType(Me.RHHighPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RHLowPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTemperatureAlignment.SuspendLayout()
        CType(Me.TempHighpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempLowPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel_Channel1
        '
        Me.Panel_Channel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_Channel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Channel1.Controls.Add(Me.Label23)
        Me.Panel_Channel1.Controls.Add(Me.Label21)
        Me.Panel_Channel1.Controls.Add(Me.Ch1High)
        Me.Panel_Channel1.Controls.Add(Me.Ch1Low)
        Me.Panel_Channel1.Controls.Add(Me.lblUnits1)
        Me.Panel_Channel1.Controls.Add(Me.Label8)
        Me.Panel_Channel1.Controls.Add(Me.Ch1Select)
        Me.Panel_Channel1.Controls.Add(Me.Label3)
        Me.Panel_Channel1.Controls.Add(Me.Ch1FullHigh)
        Me.Panel_Channel1.Controls.Add(Me.Ch1FullLow)
        Me.Panel_Channel1.Controls.Add(Me.Label16)
        Me.Panel_Channel1.Controls.Add(Me.Label2)
        Me.Panel_Channel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Channel1.Location = New System.Drawing.Point(12, 36)
        Me.Panel_Channel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel_Channel1.Name = "Panel_Channel1"
        Me.Panel_Channel1.Size = New System.Drawing.Size(744, 76)
        Me.Panel_Channel1.TabIndex = 182
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(547, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 16)
        Me.Label23.TabIndex = 252
        Me.Label23.Text = "to"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(294, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 242
        Me.Label21.Text = "Output Range"
        '
        'Ch1High
        '
        Me.Ch1High.DecimalPlaces = 1
        Me.Ch1High.Location = New System.Drawing.Point(595, 38)
        Me.Ch1High.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Ch1High.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Ch1High.Name = "Ch1High"
        Me.Ch1High.Size = New System.Drawing.Size(100, 22)
        Me.Ch1High.TabIndex = 251
        Me.Ch1High.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ch1High.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Ch1Low
        '
        Me.Ch1Low.DecimalPlaces = 1
        Me.Ch1Low.Location = New System.Drawing.Point(423, 38)
        Me.Ch1Low.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Ch1Low.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Ch1Low.Name = "Ch1Low"
        Me.Ch1Low.Size = New System.Drawing.Size(99, 22)
        Me.Ch1Low.TabIndex = 245
        Me.Ch1Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUnits1
        '
        Me.lblUnits1.Location = New System.Drawing.Point(701, 26)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(23, 16)
        Me.lblUnits1.TabIndex = 226
        Me.lblUnits1.Text = "°C"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(294, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Full Range"
        '
        'Ch1Select
        '
        Me.Ch1Select.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch1Select.FormattingEnabled = True
        Me.Ch1Select.Items.AddRange(New Object() {"No Output", "Relative Humidity      ", "Temperature (°C)", "Temperature (°F)", "Dew Point     (°C)", "Dew Point     (°F)", "Delta Temperature (°C)", "Delta Temperature (°F)"})
        Me.Ch1Select.Location = New System.Drawing.Point(81, 33)
        Me.Ch1Select.Name = "Ch1Select"
        Me.Ch1Select.Size = New System.Drawing.Size(204, 24)
        Me.Ch1Select.TabIndex = 224
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 16)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Source"
        '
        'Ch1FullHigh
        '
        Me.Ch1FullHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Ch1FullHigh.Location = New System.Drawing.Point(595, 7)
        Me.Ch1FullHigh.Name = "Ch1FullHigh"
        Me.Ch1FullHigh.ReadOnly = True
        Me.Ch1FullHigh.Size = New System.Drawing.Size(100, 22)
        Me.Ch1FullHigh.TabIndex = 220
        Me.Ch1FullHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ch1FullLow
        '
        Me.Ch1FullLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Ch1FullLow.Location = New System.Drawing.Point(423, 7)
        Me.Ch1FullLow.Name = "Ch1FullLow"
        Me.Ch1FullLow.ReadOnly = True
        Me.Ch1FullLow.Size = New System.Drawing.Size(99, 22)
        Me.Ch1FullLow.TabIndex = 219
        Me.Ch1FullLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(547, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "Channel 1"
        '
        'PanelProcessData
        '
        Me.PanelProcessData.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProcessData.Controls.Add(Me.Label43)
        Me.PanelProcessData.Controls.Add(Me.Label42)
        Me.PanelProcessData.Controls.Add(Me.Label41)
        Me.PanelProcessData.Controls.Add(Me.Label40)
        Me.PanelProcessData.Controls.Add(Me.Label39)
        Me.PanelProcessData.Controls.Add(Me.Label38)
        Me.PanelProcessData.Controls.Add(Me.Label37)
        Me.PanelProcessData.Controls.Add(Me.Label36)
        Me.PanelProcessData.Controls.Add(Me.Label34)
        Me.PanelProcessData.Controls.Add(Me.Tamb_DataF)
        Me.PanelProcessData.Controls.Add(Me.DewPointF)
        Me.PanelProcessData.Controls.Add(Me.Tdiff_data_F)
        Me.PanelProcessData.Controls.Add(Me.Ch2LabelOut)
        Me.PanelProcessData.Controls.Add(Me.Ch1LabelOut)
        Me.PanelProcessData.Controls.Add(Me.CH2_Data)
        Me.PanelProcessData.Controls.Add(Me.CH1_data)
        Me.PanelProcessData.Controls.Add(Me.Tdiff_data_c)
        Me.PanelProcessData.Controls.Add(Me.Label1)
        Me.PanelProcessData.Controls.Add(Me.Label4)
        Me.PanelProcessData.Controls.Add(Me.DewPointC)
        Me.PanelProcessData.Controls.Add(Me.Tamb_DataC)
        Me.PanelProcessData.Controls.Add(Me.Label13)
        Me.PanelProcessData.Controls.Add(Me.RH_data)
        Me.PanelProcessData.Controls.Add(Me.Label22)
        Me.PanelProcessData.Location = New System.Drawing.Point(767, 36)
        Me.PanelProcessData.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelProcessData.Name = "PanelProcessData"
        Me.PanelProcessData.Size = New System.Drawing.Size(112, 341)
        Me.PanelProcessData.TabIndex = 185
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(74, 316)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(30, 16)
        Me.Label43.TabIndex = 169
        Me.Label43.Text = "mA"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(75, 275)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 16)
        Me.Label42.TabIndex = 168
        Me.Label42.Text = "mA"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(78, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(21, 16)
        Me.Label41.TabIndex = 167
        Me.Label41.Text = "%"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(77, 88)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(22, 16)
        Me.Label40.TabIndex = 166
        Me.Label40.Text = "°F"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(76, 163)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(22, 16)
        Me.Label39.TabIndex = 165
        Me.Label39.Text = "°F"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(74, 232)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 16)
        Me.Label38.TabIndex = 164
        Me.Label38.Text = "°F"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(74, 205)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 16)
        Me.Label37.TabIndex = 163
        Me.Label37.Text = "°C"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(75, 135)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 16)
        Me.Label36.TabIndex = 162
        Me.Label36.Text = "°C"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(74, 61)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 16)
        Me.Label34.TabIndex = 161
        Me.Label34.Text = "°C"
        '
        'Tamb_DataF
        '
        Me.Tamb_DataF.BackColor = System.Drawing.Color.White
        Me.Tamb_DataF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tamb_DataF.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tamb_DataF.Location = New System.Drawing.Point(9, 82)
        Me.Tamb_DataF.Name = "Tamb_DataF"
        Me.Tamb_DataF.Size = New System.Drawing.Size(59, 22)
        Me.Tamb_DataF.TabIndex = 160
        Me.Tamb_DataF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DewPointF
        '
        Me.DewPointF.BackColor = System.Drawing.Color.White
        Me.DewPointF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DewPointF.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewPointF.Location = New System.Drawing.Point(8, 157)
        Me.DewPointF.Name = "DewPointF"
        Me.DewPointF.Size = New System.Drawing.Size(60, 22)
        Me.DewPointF.TabIndex = 159
        Me.DewPointF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tdiff_data_F
        '
        Me.Tdiff_data_F.BackColor = System.Drawing.Color.White
        Me.Tdiff_data_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tdiff_data_F.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tdiff_data_F.Location = New System.Drawing.Point(9, 226)
        Me.Tdiff_data_F.Name = "Tdiff_data_F"
        Me.Tdiff_data_F.Size = New System.Drawing.Size(60, 22)
        Me.Tdiff_data_F.TabIndex = 158
        Me.Tdiff_data_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ch2LabelOut
        '
        Me.Ch2LabelOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ch2LabelOut.Location = New System.Drawing.Point(6, 297)
        Me.Ch2LabelOut.Name = "Ch2LabelOut"
        Me.Ch2LabelOut.Size = New System.Drawing.Size(52, 13)
        Me.Ch2LabelOut.TabIndex = 157
        Me.Ch2LabelOut.Text = "CH2 mA"
        '
        'Ch1LabelOut
        '
        Me.Ch1LabelOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ch1LabelOut.Location = New System.Drawing.Point(6, 256)
        Me.Ch1LabelOut.Name = "Ch1LabelOut"
        Me.Ch1LabelOut.Size = New System.Drawing.Size(52, 13)
        Me.Ch1LabelOut.TabIndex = 156
        Me.Ch1LabelOut.Text = "CH1 mA"
        '
        'CH2_Data
        '
        Me.CH2_Data.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CH2_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH2_Data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH2_Data.Location = New System.Drawing.Point(9, 310)
        Me.CH2_Data.Name = "CH2_Data"
        Me.CH2_Data.Size = New System.Drawing.Size(61, 22)
        Me.CH2_Data.TabIndex = 155
        Me.CH2_Data.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CH1_data
        '
        Me.CH1_data.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CH1_data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH1_data.Location = New System.Drawing.Point(8, 269)
        Me.CH1_data.Name = "CH1_data"
        Me.CH1_data.Size = New System.Drawing.Size(62, 22)
        Me.CH1_data.TabIndex = 154
        Me.CH1_data.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tdiff_data_c
        '
        Me.Tdiff_data_c.BackColor = System.Drawing.Color.White
        Me.Tdiff_data_c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tdiff_data_c.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tdiff_data_c.Location = New System.Drawing.Point(9, 199)
        Me.Tdiff_data_c.Name = "Tdiff_data_c"
        Me.Tdiff_data_c.Size = New System.Drawing.Size(60, 22)
        Me.Tdiff_data_c.TabIndex = 153
        Me.Tdiff_data_c.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "(Tdp) Dew Point"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "Tamb - Tdp"
        '
        'DewPointC
        '
        Me.DewPointC.BackColor = System.Drawing.Color.White
        Me.DewPointC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DewPointC.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewPointC.Location = New System.Drawing.Point(8, 128)
        Me.DewPointC.Name = "DewPointC"
        Me.DewPointC.Size = New System.Drawing.Size(60, 22)
        Me.DewPointC.TabIndex = 150
        Me.DewPointC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tamb_DataC
        '
        Me.Tamb_DataC.BackColor = System.Drawing.Color.White
        Me.Tamb_DataC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tamb_DataC.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tamb_DataC.Location = New System.Drawing.Point(9, 55)
        Me.Tamb_DataC.Name = "Tamb_DataC"
        Me.Tamb_DataC.Size = New System.Drawing.Size(60, 22)
        Me.Tamb_DataC.TabIndex = 149
        Me.Tamb_DataC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 13)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "(Tamb)  Ambient"
        '
        'RH_data
        '
        Me.RH_data.BackColor = System.Drawing.Color.White
        Me.RH_data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RH_data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RH_data.Location = New System.Drawing.Point(8, 16)
        Me.RH_data.Name = "RH_data"
        Me.RH_data.Size = New System.Drawing.Size(61, 22)
        Me.RH_data.TabIndex = 146
        Me.RH_data.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "RH"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.Help, Me.Calibration})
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return t" &
    "o welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuratio" &
    "n to device."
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve" &
    " configuration from device."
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curren" &
    "t configuration to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a confi" &
    "guration file into the editor."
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from d" &
    "evice."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily s" &
    "ave the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load te" &
    "mporarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at " &
    "an adjustable rate."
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
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is ou" &
    "t of sync."
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF docume" &
    "nt which contains the instructions."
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
        'Panel_Channel2
        '
        Me.Panel_Channel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel_Channel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Channel2.Controls.Add(Me.Label5)
        Me.Panel_Channel2.Controls.Add(Me.Label9)
        Me.Panel_Channel2.Controls.Add(Me.Ch2High)
        Me.Panel_Channel2.Controls.Add(Me.Ch2Low)
        Me.Panel_Channel2.Controls.Add(Me.lblUnits2)
        Me.Panel_Channel2.Controls.Add(Me.Label11)
        Me.Panel_Channel2.Controls.Add(Me.Ch2Select)
        Me.Panel_Channel2.Controls.Add(Me.Label12)
        Me.Panel_Channel2.Controls.Add(Me.Ch2FullHigh)
        Me.Panel_Channel2.Controls.Add(Me.Ch2FullLow)
        Me.Panel_Channel2.Controls.Add(Me.Label14)
        Me.Panel_Channel2.Controls.Add(Me.Label15)
        Me.Panel_Channel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Channel2.Location = New System.Drawing.Point(12, 120)
        Me.Panel_Channel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel_Channel2.Name = "Panel_Channel2"
        Me.Panel_Channel2.Size = New System.Drawing.Size(744, 81)
        Me.Panel_Channel2.TabIndex = 191
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(547, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 16)
        Me.Label5.TabIndex = 252
        Me.Label5.Text = "to"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(297, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 242
        Me.Label9.Text = "Output Range"
        '
        'Ch2High
        '
        Me.Ch2High.DecimalPlaces = 1
        Me.Ch2High.Location = New System.Drawing.Point(595, 45)
        Me.Ch2High.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Ch2High.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Ch2High.Name = "Ch2High"
        Me.Ch2High.Size = New System.Drawing.Size(100, 22)
        Me.Ch2High.TabIndex = 251
        Me.Ch2High.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ch2High.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Ch2Low
        '
        Me.Ch2Low.DecimalPlaces = 1
        Me.Ch2Low.Location = New System.Drawing.Point(423, 45)
        Me.Ch2Low.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Ch2Low.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Ch2Low.Name = "Ch2Low"
        Me.Ch2Low.Size = New System.Drawing.Size(99, 22)
        Me.Ch2Low.TabIndex = 245
        Me.Ch2Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUnits2
        '
        Me.lblUnits2.Location = New System.Drawing.Point(701, 34)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(23, 16)
        Me.lblUnits2.TabIndex = 226
        Me.lblUnits2.Text = "°C"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(294, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 16)
        Me.Label11.TabIndex = 225
        Me.Label11.Text = "Full Range"
        '
        'Ch2Select
        '
        Me.Ch2Select.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch2Select.FormattingEnabled = True
        Me.Ch2Select.Items.AddRange(New Object() {"No Output", "Relative Humidity      ", "Temperature (°C)", "Temperature (°F)", "Dew Point     (°C)", "Dew Point     (°F)", "Delta Temperature (°C)", "Delta Temperature (°F)"})
        Me.Ch2Select.Location = New System.Drawing.Point(81, 36)
        Me.Ch2Select.Name = "Ch2Select"
        Me.Ch2Select.Size = New System.Drawing.Size(204, 24)
        Me.Ch2Select.TabIndex = 224
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(18, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 16)
        Me.Label12.TabIndex = 223
        Me.Label12.Text = "Source"
        '
        'Ch2FullHigh
        '
        Me.Ch2FullHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Ch2FullHigh.Location = New System.Drawing.Point(595, 12)
        Me.Ch2FullHigh.Name = "Ch2FullHigh"
        Me.Ch2FullHigh.ReadOnly = True
        Me.Ch2FullHigh.Size = New System.Drawing.Size(100, 22)
        Me.Ch2FullHigh.TabIndex = 220
        Me.Ch2FullHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ch2FullLow
        '
        Me.Ch2FullLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Ch2FullLow.Location = New System.Drawing.Point(423, 12)
        Me.Ch2FullLow.Name = "Ch2FullLow"
        Me.Ch2FullLow.ReadOnly = True
        Me.Ch2FullLow.Size = New System.Drawing.Size(99, 22)
        Me.Ch2FullLow.TabIndex = 219
        Me.Ch2FullLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(547, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 16)
        Me.Label14.TabIndex = 197
        Me.Label14.Text = "to"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(182, 17)
        Me.Label15.TabIndex = 185
        Me.Label15.Text = "Channel 2"
        '
        'PanelTagDate
        '
        Me.PanelTagDate.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelTagDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTagDate.Controls.Add(Me.Label17)
        Me.PanelTagDate.Controls.Add(Me.Label6)
        Me.PanelTagDate.Controls.Add(Me.Label7)
        Me.PanelTagDate.Controls.Add(Me.TEMPAlignmentselect)
        Me.PanelTagDate.Controls.Add(Me.RHAlignmentSelect)
        Me.PanelTagDate.Controls.Add(Me.SetDate)
        Me.PanelTagDate.Controls.Add(Me.lblDate)
        Me.PanelTagDate.Controls.Add(Me.VALNOTRA162_Tag)
        Me.PanelTagDate.Controls.Add(Me.Label18)
        Me.PanelTagDate.Controls.Add(Me.Label26)
        Me.PanelTagDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTagDate.Location = New System.Drawing.Point(12, 209)
        Me.PanelTagDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelTagDate.Name = "PanelTagDate"
        Me.PanelTagDate.Size = New System.Drawing.Size(744, 168)
        Me.PanelTagDate.TabIndex = 192
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 127)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 17)
        Me.Label17.TabIndex = 185
        Me.Label17.Text = "Select Alignment"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(185, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 17)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "RH"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(313, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 189
        Me.Label7.Text = "Temp"
        '
        'TEMPAlignmentselect
        '
        Me.TEMPAlignmentselect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TEMPAlignmentselect.FormattingEnabled = True
        Me.TEMPAlignmentselect.Items.AddRange(New Object() {"Off", "On"})
        Me.TEMPAlignmentselect.Location = New System.Drawing.Point(376, 124)
        Me.TEMPAlignmentselect.Name = "TEMPAlignmentselect"
        Me.TEMPAlignmentselect.Size = New System.Drawing.Size(78, 24)
        Me.TEMPAlignmentselect.TabIndex = 248
        '
        'RHAlignmentSelect
        '
        Me.RHAlignmentSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RHAlignmentSelect.FormattingEnabled = True
        Me.RHAlignmentSelect.Items.AddRange(New Object() {"Off", "On"})
        Me.RHAlignmentSelect.Location = New System.Drawing.Point(224, 124)
        Me.RHAlignmentSelect.Name = "RHAlignmentSelect"
        Me.RHAlignmentSelect.Size = New System.Drawing.Size(78, 24)
        Me.RHAlignmentSelect.TabIndex = 247
        '
        'SetDate
        '
        Me.SetDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetDate.Location = New System.Drawing.Point(607, 10)
        Me.SetDate.Name = "SetDate"
        Me.SetDate.Size = New System.Drawing.Size(129, 34)
        Me.SetDate.TabIndex = 245
        Me.SetDate.Text = "Set Date"
        Me.SetDate.UseVisualStyleBackColor = False
        '
        'lblDate
        '
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Location = New System.Drawing.Point(472, 19)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(118, 22)
        Me.lblDate.TabIndex = 244
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VALNOTRA162_Tag
        '
        Me.VALNOTRA162_Tag.Location = New System.Drawing.Point(188, 16)
        Me.VALNOTRA162_Tag.Name = "VALNOTRA162_Tag"
        Me.VALNOTRA162_Tag.Size = New System.Drawing.Size(189, 22)
        Me.VALNOTRA162_Tag.TabIndex = 243
        Me.VALNOTRA162_Tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(413, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 20)
        Me.Label18.TabIndex = 242
        Me.Label18.Text = "Date"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(18, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(119, 17)
        Me.Label26.TabIndex = 185
        Me.Label26.Text = "TAG Number"
        '
        'PanelRHAlignment
        '
        Me.PanelRHAlignment.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelRHAlignment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRHAlignment.Controls.Add(Me.RHHighPoint)
        Me.PanelRHAlignment.Controls.Add(Me.RHLowPoint)
        Me.PanelRHAlignment.Controls.Add(Me.ClrRHAlign)
        Me.PanelRHAlignment.Controls.Add(Me.Label28)
        Me.PanelRHAlignment.Controls.Add(Me.SetRHUserhigh)
        Me.PanelRHAlignment.Controls.Add(Me.Label27)
        Me.PanelRHAlignment.Controls.Add(Me.RHalignCalhigh)
        Me.PanelRHAlignment.Controls.Add(Me.Label25)
        Me.PanelRHAlignment.Controls.Add(Me.SetRHUserLow)
        Me.PanelRHAlignment.Controls.Add(Me.Label20)
        Me.PanelRHAlignment.Controls.Add(Me.RHalignCalLow)
        Me.PanelRHAlignment.Controls.Add(Me.Label19)
        Me.PanelRHAlignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelRHAlignment.Location = New System.Drawing.Point(12, 385)
        Me.PanelRHAlignment.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelRHAlignment.Name = "PanelRHAlignment"
        Me.PanelRHAlignment.Size = New System.Drawing.Size(360, 124)
        Me.PanelRHAlignment.TabIndex = 195
        '
        'RHHighPoint
        '
        Me.RHHighPoint.DecimalPlaces = 1
        Me.RHHighPoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RHHighPoint.Location = New System.Drawing.Point(206, 92)
        Me.RHHighPoint.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RHHighPoint.Name = "RHHighPoint"
        Me.RHHighPoint.Size = New System.Drawing.Size(85, 22)
        Me.RHHighPoint.TabIndex = 201
        Me.RHHighPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RHHighPoint.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'RHLowPoint
        '
        Me.RHLowPoint.DecimalPlaces = 1
        Me.RHLowPoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RHLowPoint.Location = New System.Drawing.Point(206, 51)
        Me.RHLowPoint.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.RHLowPoint.Name = "RHLowPoint"
        Me.RHLowPoint.Size = New System.Drawing.Size(85, 22)
        Me.RHLowPoint.TabIndex = 200
        Me.RHLowPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RHLowPoint.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'ClrRHAlign
        '
        Me.ClrRHAlign.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClrRHAlign.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClrRHAlign.Location = New System.Drawing.Point(279, 4)
        Me.ClrRHAlign.Name = "ClrRHAlign"
        Me.ClrRHAlign.Size = New System.Drawing.Size(74, 28)
        Me.ClrRHAlign.TabIndex = 199
        Me.ClrRHAlign.Text = "Clear"
        Me.ClrRHAlign.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(18, 77)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 17)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "High Point"
        '
        'SetRHUserhigh
        '
        Me.SetRHUserhigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetRHUserhigh.Location = New System.Drawing.Point(297, 84)
        Me.SetRHUserhigh.Name = "SetRHUserhigh"
        Me.SetRHUserhigh.Size = New System.Drawing.Size(56, 30)
        Me.SetRHUserhigh.TabIndex = 195
        Me.SetRHUserhigh.Text = "Span"
        Me.SetRHUserhigh.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(116, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 17)
        Me.Label27.TabIndex = 193
        Me.Label27.Text = "% Align. @"
        '
        'RHalignCalhigh
        '
        Me.RHalignCalhigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RHalignCalhigh.Location = New System.Drawing.Point(21, 94)
        Me.RHalignCalhigh.Name = "RHalignCalhigh"
        Me.RHalignCalhigh.Size = New System.Drawing.Size(89, 19)
        Me.RHalignCalhigh.TabIndex = 192
        Me.RHalignCalhigh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(18, 35)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 17)
        Me.Label25.TabIndex = 191
        Me.Label25.Text = "Low Point"
        '
        'SetRHUserLow
        '
        Me.SetRHUserLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetRHUserLow.Location = New System.Drawing.Point(297, 49)
        Me.SetRHUserLow.Name = "SetRHUserLow"
        Me.SetRHUserLow.Size = New System.Drawing.Size(56, 29)
        Me.SetRHUserLow.TabIndex = 190
        Me.SetRHUserLow.Text = "Offset"
        Me.SetRHUserLow.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(116, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 17)
        Me.Label20.TabIndex = 188
        Me.Label20.Text = "% Align. @"
        '
        'RHalignCalLow
        '
        Me.RHalignCalLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RHalignCalLow.Location = New System.Drawing.Point(21, 52)
        Me.RHalignCalLow.Name = "RHalignCalLow"
        Me.RHalignCalLow.Size = New System.Drawing.Size(89, 19)
        Me.RHalignCalLow.TabIndex = 187
        Me.RHalignCalLow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 17)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "RH Alignment"
        '
        'PanelTemperatureAlignment
        '
        Me.PanelTemperatureAlignment.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTemperatureAlignment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTemperatureAlignment.Controls.Add(Me.TempHighpoint)
        Me.PanelTemperatureAlignment.Controls.Add(Me.TempLowPoint)
        Me.PanelTemperatureAlignment.Controls.Add(Me.ClrTempAlign)
        Me.PanelTemperatureAlignment.Controls.Add(Me.Label29)
        Me.PanelTemperatureAlignment.Controls.Add(Me.SetTempUserHigh)
        Me.PanelTemperatureAlignment.Controls.Add(Me.Label30)
        Me.PanelTemperatureAlignment.Controls.Add(Me.TempAlignCalHigh)
        Me.PanelTemperatureAlignment.Controls.Add(Me.Label32)
        Me.PanelTemperatureAlignment.Controls.Add(Me.SetTempUserLow)
        Me.PanelTemperatureAlignment.Controls.Add(Me.Label33)
        Me.PanelTemperatureAlignment.Controls.Add(Me.TempAlignCalLow)
        Me.PanelTemperatureAlignment.Controls.Add(Me.Label35)
        Me.PanelTemperatureAlignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTemperatureAlignment.Location = New System.Drawing.Point(378, 385)
        Me.PanelTemperatureAlignment.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelTemperatureAlignment.Name = "PanelTemperatureAlignment"
        Me.PanelTemperatureAlignment.Size = New System.Drawing.Size(378, 124)
        Me.PanelTemperatureAlignment.TabIndex = 196
        '
        'TempHighpoint
        '
        Me.TempHighpoint.DecimalPlaces = 1
        Me.TempHighpoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.TempHighpoint.Location = New System.Drawing.Point(202, 91)
        Me.TempHighpoint.Maximum = New Decimal(New Integer() {110, 0, 0, 0})
        Me.TempHighpoint.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.TempHighpoint.Name = "TempHighpoint"
        Me.TempHighpoint.Size = New System.Drawing.Size(85, 22)
        Me.TempHighpoint.TabIndex = 202
        Me.TempHighpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TempHighpoint.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'TempLowPoint
        '
        Me.TempLowPoint.DecimalPlaces = 1
        Me.TempLowPoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.TempLowPoint.Location = New System.Drawing.Point(202, 57)
        Me.TempLowPoint.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.TempLowPoint.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.TempLowPoint.Name = "TempLowPoint"
        Me.TempLowPoint.Size = New System.Drawing.Size(85, 22)
        Me.TempLowPoint.TabIndex = 201
        Me.TempLowPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TempLowPoint.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'ClrTempAlign
        '
        Me.ClrTempAlign.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClrTempAlign.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClrTempAlign.Location = New System.Drawing.Point(275, 4)
        Me.ClrTempAlign.Name = "ClrTempAlign"
        Me.ClrTempAlign.Size = New System.Drawing.Size(74, 28)
        Me.ClrTempAlign.TabIndex = 198
        Me.ClrTempAlign.Text = "Clear"
        Me.ClrTempAlign.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(18, 77)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 17)
        Me.Label29.TabIndex = 196
        Me.Label29.Text = "High Point"
        '
        'SetTempUserHigh
        '
        Me.SetTempUserHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetTempUserHigh.Location = New System.Drawing.Point(293, 87)
        Me.SetTempUserHigh.Name = "SetTempUserHigh"
        Me.SetTempUserHigh.Size = New System.Drawing.Size(56, 25)
        Me.SetTempUserHigh.TabIndex = 195
        Me.SetTempUserHigh.Text = "Span"
        Me.SetTempUserHigh.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(116, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 17)
        Me.Label30.TabIndex = 193
        Me.Label30.Text = "% Align. @"
        '
        'TempAlignCalHigh
        '
        Me.TempAlignCalHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempAlignCalHigh.Location = New System.Drawing.Point(21, 94)
        Me.TempAlignCalHigh.Name = "TempAlignCalHigh"
        Me.TempAlignCalHigh.Size = New System.Drawing.Size(89, 19)
        Me.TempAlignCalHigh.TabIndex = 192
        Me.TempAlignCalHigh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(19, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 17)
        Me.Label32.TabIndex = 191
        Me.Label32.Text = "Low Point"
        '
        'SetTempUserLow
        '
        Me.SetTempUserLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetTempUserLow.Location = New System.Drawing.Point(293, 51)
        Me.SetTempUserLow.Name = "SetTempUserLow"
        Me.SetTempUserLow.Size = New System.Drawing.Size(56, 28)
        Me.SetTempUserLow.TabIndex = 190
        Me.SetTempUserLow.Text = "Offset"
        Me.SetTempUserLow.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(116, 58)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 17)
        Me.Label33.TabIndex = 188
        Me.Label33.Text = "% Align. @"
        '
        'TempAlignCalLow
        '
        Me.TempAlignCalLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempAlignCalLow.Location = New System.Drawing.Point(21, 56)
        Me.TempAlignCalLow.Name = "TempAlignCalLow"
        Me.TempAlignCalLow.Size = New System.Drawing.Size(89, 19)
        Me.TempAlignCalLow.TabIndex = 187
        Me.TempAlignCalLow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(18, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(173, 17)
        Me.Label35.TabIndex = 186
        Me.Label35.Text = "Temperature Alignment"
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.Label10)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(767, 385)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(112, 124)
        Me.PanelMonitor.TabIndex = 198
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(6, 58)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 158
        Me.ScanRate.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 16)
        Me.Label10.TabIndex = 157
        Me.Label10.Text = "Rate (mins)"
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(8, 9)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(96, 23)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(87, 58)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(87, 57)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(0, 516)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(891, 143)
        Me.PanelCal.TabIndex = 199
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(767, 51)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 38)
        Me.ButtonFactoryReset.TabIndex = 241
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(767, 9)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 38)
        Me.cmdReadCal.TabIndex = 240
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Snow
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Cal150R)
        Me.Panel7.Controls.Add(Me.txtCal150R)
        Me.Panel7.Controls.Add(Me.txtCal100R)
        Me.Panel7.Controls.Add(Me.Cal100R)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(12, 2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(305, 88)
        Me.Panel7.TabIndex = 239
        '
        'Cal150R
        '
        Me.Cal150R.BackColor = System.Drawing.Color.Yellow
        Me.Cal150R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cal150R.Location = New System.Drawing.Point(21, 36)
        Me.Cal150R.Name = "Cal150R"
        Me.Cal150R.Size = New System.Drawing.Size(155, 23)
        Me.Cal150R.TabIndex = 125
        Me.Cal150R.Text = "Self Cal  150R"
        Me.Cal150R.UseVisualStyleBackColor = False
        '
        'txtCal150R
        '
        Me.txtCal150R.BackColor = System.Drawing.Color.White
        Me.txtCal150R.Location = New System.Drawing.Point(205, 36)
        Me.txtCal150R.Name = "txtCal150R"
        Me.txtCal150R.ReadOnly = True
        Me.txtCal150R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal150R.TabIndex = 124
        '
        'txtCal100R
        '
        Me.txtCal100R.BackColor = System.Drawing.Color.White
        Me.txtCal100R.Location = New System.Drawing.Point(205, 7)
        Me.txtCal100R.Name = "txtCal100R"
        Me.txtCal100R.ReadOnly = True
        Me.txtCal100R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal100R.TabIndex = 123
        '
        'Cal100R
        '
        Me.Cal100R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cal100R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cal100R.Location = New System.Drawing.Point(21, 7)
        Me.Cal100R.Name = "Cal100R"
        Me.Cal100R.Size = New System.Drawing.Size(155, 23)
        Me.Cal100R.TabIndex = 122
        Me.Cal100R.Text = "Self Cal  100R"
        Me.Cal100R.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(139, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(161, 16)
        Me.Label31.TabIndex = 120
        Me.Label31.Text = " INPUT CALIBRATION"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Snow
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.txtCalSampleCH2)
        Me.Panel9.Controls.Add(Me.PresetCH2_20mA)
        Me.Panel9.Controls.Add(Me.PresetCH2_4mA)
        Me.Panel9.Controls.Add(Me.TxtCalData_20mA_CH2)
        Me.Panel9.Controls.Add(Me.TxtCalData_4mA_CH2)
        Me.Panel9.Controls.Add(Me.CalCH2_20mA)
        Me.Panel9.Controls.Add(Me.CalCH2_4mA)
        Me.Panel9.Controls.Add(Me.txtCalSampleCH1)
        Me.Panel9.Controls.Add(Me.PresetCH1_20mA)
        Me.Panel9.Controls.Add(Me.PresetCH1_4mA)
        Me.Panel9.Controls.Add(Me.TxtCalData_20mA_CH1)
        Me.Panel9.Controls.Add(Me.TxtCalData_4mA_CH1)
        Me.Panel9.Controls.Add(Me.CalCH1_20mA)
        Me.Panel9.Controls.Add(Me.CalCH1_4mA)
        Me.Panel9.Controls.Add(Me.Label44)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(323, 2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(433, 132)
        Me.Panel9.TabIndex = 238
        '
        'txtCalSampleCH2
        '
        Me.txtCalSampleCH2.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSampleCH2.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSampleCH2.Location = New System.Drawing.Point(118, 75)
        Me.txtCalSampleCH2.Name = "txtCalSampleCH2"
        Me.txtCalSampleCH2.Size = New System.Drawing.Size(106, 32)
        Me.txtCalSampleCH2.TabIndex = 233
        Me.txtCalSampleCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PresetCH2_20mA
        '
        Me.PresetCH2_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PresetCH2_20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH2_20mA.Location = New System.Drawing.Point(13, 88)
        Me.PresetCH2_20mA.Name = "PresetCH2_20mA"
        Me.PresetCH2_20mA.Size = New System.Drawing.Size(99, 23)
        Me.PresetCH2_20mA.TabIndex = 235
        Me.PresetCH2_20mA.Text = "CH2 Set 20 mA"
        Me.PresetCH2_20mA.UseVisualStyleBackColor = False
        '
        'PresetCH2_4mA
        '
        Me.PresetCH2_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PresetCH2_4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH2_4mA.Location = New System.Drawing.Point(13, 67)
        Me.PresetCH2_4mA.Name = "PresetCH2_4mA"
        Me.PresetCH2_4mA.Size = New System.Drawing.Size(99, 20)
        Me.PresetCH2_4mA.TabIndex = 234
        Me.PresetCH2_4mA.Text = "CH2 Set 4 mA"
        Me.PresetCH2_4mA.UseVisualStyleBackColor = False
        '
        'TxtCalData_20mA_CH2
        '
        Me.TxtCalData_20mA_CH2.BackColor = System.Drawing.Color.White
        Me.TxtCalData_20mA_CH2.Location = New System.Drawing.Point(341, 87)
        Me.TxtCalData_20mA_CH2.Name = "TxtCalData_20mA_CH2"
        Me.TxtCalData_20mA_CH2.ReadOnly = True
        Me.TxtCalData_20mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_20mA_CH2.TabIndex = 232
        '
        'TxtCalData_4mA_CH2
        '
        Me.TxtCalData_4mA_CH2.BackColor = System.Drawing.Color.White
        Me.TxtCalData_4mA_CH2.Location = New System.Drawing.Point(341, 66)
        Me.TxtCalData_4mA_CH2.Name = "TxtCalData_4mA_CH2"
        Me.TxtCalData_4mA_CH2.ReadOnly = True
        Me.TxtCalData_4mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4mA_CH2.TabIndex = 231
        '
        'CalCH2_20mA
        '
        Me.CalCH2_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CalCH2_20mA.Location = New System.Drawing.Point(239, 88)
        Me.CalCH2_20mA.Name = "CalCH2_20mA"
        Me.CalCH2_20mA.Size = New System.Drawing.Size(96, 20)
        Me.CalCH2_20mA.TabIndex = 230
        Me.CalCH2_20mA.Text = "CH2 20mA Cal"
        Me.CalCH2_20mA.UseVisualStyleBackColor = False
        '
        'CalCH2_4mA
        '
        Me.CalCH2_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CalCH2_4mA.Location = New System.Drawing.Point(239, 67)
        Me.CalCH2_4mA.Name = "CalCH2_4mA"
        Me.CalCH2_4mA.Size = New System.Drawing.Size(96, 20)
        Me.CalCH2_4mA.TabIndex = 229
        Me.CalCH2_4mA.Text = "CH2 4 mA CAL"
        Me.CalCH2_4mA.UseVisualStyleBackColor = False
        '
        'txtCalSampleCH1
        '
        Me.txtCalSampleCH1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSampleCH1.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSampleCH1.Location = New System.Drawing.Point(118, 15)
        Me.txtCalSampleCH1.Name = "txtCalSampleCH1"
        Me.txtCalSampleCH1.Size = New System.Drawing.Size(106, 32)
        Me.txtCalSampleCH1.TabIndex = 226
        Me.txtCalSampleCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PresetCH1_20mA
        '
        Me.PresetCH1_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PresetCH1_20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH1_20mA.Location = New System.Drawing.Point(13, 28)
        Me.PresetCH1_20mA.Name = "PresetCH1_20mA"
        Me.PresetCH1_20mA.Size = New System.Drawing.Size(99, 23)
        Me.PresetCH1_20mA.TabIndex = 228
        Me.PresetCH1_20mA.Text = "CH1 Set 20mA"
        Me.PresetCH1_20mA.UseVisualStyleBackColor = False
        '
        'PresetCH1_4mA
        '
        Me.PresetCH1_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PresetCH1_4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetCH1_4mA.Location = New System.Drawing.Point(13, 7)
        Me.PresetCH1_4mA.Name = "PresetCH1_4mA"
        Me.PresetCH1_4mA.Size = New System.Drawing.Size(99, 20)
        Me.PresetCH1_4mA.TabIndex = 227
        Me.PresetCH1_4mA.Text = "CH1 Set 4 mA"
        Me.PresetCH1_4mA.UseVisualStyleBackColor = False
        '
        'TxtCalData_20mA_CH1
        '
        Me.TxtCalData_20mA_CH1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_20mA_CH1.Location = New System.Drawing.Point(341, 27)
        Me.TxtCalData_20mA_CH1.Name = "TxtCalData_20mA_CH1"
        Me.TxtCalData_20mA_CH1.ReadOnly = True
        Me.TxtCalData_20mA_CH1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_20mA_CH1.TabIndex = 225
        '
        'TxtCalData_4mA_CH1
        '
        Me.TxtCalData_4mA_CH1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_4mA_CH1.Location = New System.Drawing.Point(341, 6)
        Me.TxtCalData_4mA_CH1.Name = "TxtCalData_4mA_CH1"
        Me.TxtCalData_4mA_CH1.ReadOnly = True
        Me.TxtCalData_4mA_CH1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4mA_CH1.TabIndex = 224
        '
        'CalCH1_20mA
        '
        Me.CalCH1_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CalCH1_20mA.Location = New System.Drawing.Point(239, 28)
        Me.CalCH1_20mA.Name = "CalCH1_20mA"
        Me.CalCH1_20mA.Size = New System.Drawing.Size(96, 20)
        Me.CalCH1_20mA.TabIndex = 223
        Me.CalCH1_20mA.Text = "CH1 20 mA CAL"
        Me.CalCH1_20mA.UseVisualStyleBackColor = False
        '
        'CalCH1_4mA
        '
        Me.CalCH1_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CalCH1_4mA.Location = New System.Drawing.Point(239, 7)
        Me.CalCH1_4mA.Name = "CalCH1_4mA"
        Me.CalCH1_4mA.Size = New System.Drawing.Size(96, 20)
        Me.CalCH1_4mA.TabIndex = 222
        Me.CalCH1_4mA.Text = "CH1 4 mA CAL"
        Me.CalCH1_4mA.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(237, 111)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(178, 16)
        Me.Label44.TabIndex = 152
        Me.Label44.Text = " OUTPUT CALIBRATION"
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(768, 93)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CALIBRATION"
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
        'VALNOTRA162
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 662)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Controls.Add(Me.PanelTemperatureAlignment)
        Me.Controls.Add(Me.PanelRHAlignment)
        Me.Controls.Add(Me.PanelTagDate)
        Me.Controls.Add(Me.Panel_Channel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel_Channel1)
        Me.Controls.Add(Me.PanelProcessData)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA162"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA162 - Dual Channel Humidity/Temperature Transducer "
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Channel1.ResumeLayout(False)
        Me.Panel_Channel1.PerformLayout()
        CType(Me.Ch1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ch1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProcessData.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_Channel2.ResumeLayout(False)
        Me.Panel_Channel2.PerformLayout()
        CType(Me.Ch2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ch2Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTagDate.ResumeLayout(False)
        Me.PanelTagDate.PerformLayout()
        Me.PanelRHAlignment.ResumeLayout(False)
        CType(Me.RHHighPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RHLowPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTemperatureAlignment.ResumeLayout(False)
        CType(Me.TempHighpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempLowPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
