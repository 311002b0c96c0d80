Partial Class VALNOTRA1750_M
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1750_M))
        Me.DataSet1 = New System.Data.DataSet()
        Me.CH1 = New System.Windows.Forms.Label()
        Me.lblChannel2 = New System.Windows.Forms.Label()
        Me.txtTagNumber2 = New System.Windows.Forms.TextBox()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelSampleRate = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboResolution = New System.Windows.Forms.ComboBox()
        Me.lblLoadCompCH1 = New System.Windows.Forms.Label()
        Me.SetInPresetCh1 = New System.Windows.Forms.CheckBox()
        Me.PresetInCh1 = New System.Windows.Forms.NumericUpDown()
        Me.ValueLoadComCH1 = New System.Windows.Forms.NumericUpDown()
        Me.lblCh1DampingDescription = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblprocessoutUnitsCH1 = New System.Windows.Forms.Label()
        Me.DampingFall1 = New System.Windows.Forms.NumericUpDown()
        Me.DampingRise1 = New System.Windows.Forms.NumericUpDown()
        Me.Segments1 = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut1high = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut1low = New System.Windows.Forms.NumericUpDown()
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown()
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label()
        Me.lblprocessoutToCh1 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblsegments1 = New System.Windows.Forms.Label()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RadButtIn1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1mA = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboOut1Source = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblLoadCompCH2 = New System.Windows.Forms.Label()
        Me.ValueLoadComCH2 = New System.Windows.Forms.NumericUpDown()
        Me.PresetInCh2 = New System.Windows.Forms.NumericUpDown()
        Me.SetInPresetCh2 = New System.Windows.Forms.CheckBox()
        Me.lblCh2DampingDescription = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblprocessoutUnitsCH2 = New System.Windows.Forms.Label()
        Me.DampingFall2 = New System.Windows.Forms.NumericUpDown()
        Me.DampingRise2 = New System.Windows.Forms.NumericUpDown()
        Me.segments2 = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut2High = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOut2Low = New System.Windows.Forms.NumericUpDown()
        Me.lblOut2ProcessUnits = New System.Windows.Forms.Label()
        Me.lblprocessoutToCh2 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtIn2Processunits = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblsegments2 = New System.Windows.Forms.Label()
        Me.DataGridChannel2 = New System.Windows.Forms.DataGridView()
        Me.RadButtIn2mA = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadButtOut2Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut2mA = New System.Windows.Forms.RadioButton()
        Me.RadButtIn2Volts = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UpDownOut2High = New System.Windows.Forms.NumericUpDown()
        Me.UpDownOut2Low = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboOut2Source = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCh1ProcessOut = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblconditionedInSignal1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblCh1PerOut = New System.Windows.Forms.Label()
        Me.lblCh1Proces = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblOut1Signal = New System.Windows.Forms.Label()
        Me.lblIn1Signal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblIn2Signal = New System.Windows.Forms.Label()
        Me.lblOut2Signal = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblCh2ProcessOut = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblconditionedInSignal2 = New System.Windows.Forms.Label()
        Me.lblCh2PerOut = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblCh2Process = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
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
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelSampleRate.SuspendLayout()
        CType(Me.PresetInCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingFall1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingRise1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Segments1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut1high, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut1low, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PresetInCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingFall2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingRise2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.segments2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOut2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'CH1
        '
        Me.CH1.AutoSize = True
        Me.CH1.BackColor = System.Drawing.Color.Transparent
        Me.CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH1.ForeColor = System.Drawing.Color.Black
        Me.CH1.Location = New System.Drawing.Point(3, 42)
        Me.CH1.Name = "CH1"
        Me.CH1.Size = New System.Drawing.Size(49, 20)
        Me.CH1.TabIndex = 144
        Me.CH1.Text = "CH 1"
        '
        'lblChannel2
        '
        Me.lblChannel2.AutoSize = True
        Me.lblChannel2.BackColor = System.Drawing.Color.Transparent
        Me.lblChannel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel2.ForeColor = System.Drawing.Color.Black
        Me.lblChannel2.Location = New System.Drawing.Point(3, 39)
        Me.lblChannel2.Name = "lblChannel2"
        Me.lblChannel2.Size = New System.Drawing.Size(49, 20)
        Me.lblChannel2.TabIndex = 145
        Me.lblChannel2.Text = "CH 2"
        '
        'txtTagNumber2
        '
        Me.txtTagNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber2.Location = New System.Drawing.Point(483, 5)
        Me.txtTagNumber2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber2.MaxLength = 20
        Me.txtTagNumber2.Name = "txtTagNumber2"
        Me.txtTagNumber2.Size = New System.Drawing.Size(268, 22)
        Me.txtTagNumber2.TabIndex = 161
        Me.txtTagNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(483, 6)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.MaxLength = 20
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(268, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PanelSampleRate)
        Me.Panel1.Controls.Add(Me.lblLoadCompCH1)
        Me.Panel1.Controls.Add(Me.SetInPresetCh1)
        Me.Panel1.Controls.Add(Me.PresetInCh1)
        Me.Panel1.Controls.Add(Me.ValueLoadComCH1)
        Me.Panel1.Controls.Add(Me.lblCh1DampingDescription)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lblprocessoutUnitsCH1)
        Me.Panel1.Controls.Add(Me.DampingFall1)
        Me.Panel1.Controls.Add(Me.DampingRise1)
        Me.Panel1.Controls.Add(Me.Segments1)
        Me.Panel1.Controls.Add(Me.ProcessOut1high)
        Me.Panel1.Controls.Add(Me.ProcessOut1low)
        Me.Panel1.Controls.Add(Me.upDownOut1Low)
        Me.Panel1.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panel1.Controls.Add(Me.lblprocessoutToCh1)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessUnits)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.lblsegments1)
        Me.Panel1.Controls.Add(Me.DataGridChannel1)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.RadButtIn1Volts)
        Me.Panel1.Controls.Add(Me.RadButtIn1mA)
        Me.Panel1.Controls.Add(Me.txtTagNumber1)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.CH1)
        Me.Panel1.Controls.Add(Me.UpDownOut1High)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cboOut1Source)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(12, 31)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(759, 238)
        Me.Panel1.TabIndex = 182
        '
        'PanelSampleRate
        '
        Me.PanelSampleRate.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelSampleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSampleRate.Controls.Add(Me.Label6)
        Me.PanelSampleRate.Controls.Add(Me.CboResolution)
        Me.PanelSampleRate.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSampleRate.Location = New System.Drawing.Point(3, 3)
        Me.PanelSampleRate.Name = "PanelSampleRate"
        Me.PanelSampleRate.Size = New System.Drawing.Size(199, 31)
        Me.PanelSampleRate.TabIndex = 261
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 20)
        Me.Label6.TabIndex = 187
        Me.Label6.Text = "Sample Rate"
        '
        'CboResolution
        '
        Me.CboResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboResolution.FormattingEnabled = True
        Me.CboResolution.Items.AddRange(New Object() {"420 mS", "140 mS", " 70 mS"})
        Me.CboResolution.Location = New System.Drawing.Point(105, 3)
        Me.CboResolution.Name = "CboResolution"
        Me.CboResolution.Size = New System.Drawing.Size(89, 23)
        Me.CboResolution.TabIndex = 0
        '
        'lblLoadCompCH1
        '
        Me.lblLoadCompCH1.Location = New System.Drawing.Point(435, 201)
        Me.lblLoadCompCH1.Name = "lblLoadCompCH1"
        Me.lblLoadCompCH1.Size = New System.Drawing.Size(214, 20)
        Me.lblLoadCompCH1.TabIndex = 260
        Me.lblLoadCompCH1.Text = "Enter Voltage O/p  Load in KΩ"
        '
        'SetInPresetCh1
        '
        Me.SetInPresetCh1.AutoSize = True
        Me.SetInPresetCh1.Location = New System.Drawing.Point(20, 65)
        Me.SetInPresetCh1.Name = "SetInPresetCh1"
        Me.SetInPresetCh1.Size = New System.Drawing.Size(109, 20)
        Me.SetInPresetCh1.TabIndex = 257
        Me.SetInPresetCh1.Text = "Input Preset"
        Me.SetInPresetCh1.UseVisualStyleBackColor = True
        '
        'PresetInCh1
        '
        Me.PresetInCh1.DecimalPlaces = 3
        Me.PresetInCh1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetInCh1.Location = New System.Drawing.Point(99, 88)
        Me.PresetInCh1.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.PresetInCh1.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.PresetInCh1.Name = "PresetInCh1"
        Me.PresetInCh1.Size = New System.Drawing.Size(89, 22)
        Me.PresetInCh1.TabIndex = 256
        '
        'ValueLoadComCH1
        '
        Me.ValueLoadComCH1.Location = New System.Drawing.Point(661, 199)
        Me.ValueLoadComCH1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH1.Name = "ValueLoadComCH1"
        Me.ValueLoadComCH1.Size = New System.Drawing.Size(77, 22)
        Me.ValueLoadComCH1.TabIndex = 259
        Me.ValueLoadComCH1.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'lblCh1DampingDescription
        '
        Me.lblCh1DampingDescription.Location = New System.Drawing.Point(4, 113)
        Me.lblCh1DampingDescription.Name = "lblCh1DampingDescription"
        Me.lblCh1DampingDescription.Size = New System.Drawing.Size(174, 20)
        Me.lblCh1DampingDescription.TabIndex = 255
        Me.lblCh1DampingDescription.Text = "Damping Seconds/Volt"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(120, 133)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 20)
        Me.Label26.TabIndex = 254
        Me.Label26.Text = "Fall"
        '
        'lblprocessoutUnitsCH1
        '
        Me.lblprocessoutUnitsCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprocessoutUnitsCH1.Location = New System.Drawing.Point(458, 69)
        Me.lblprocessoutUnitsCH1.Name = "lblprocessoutUnitsCH1"
        Me.lblprocessoutUnitsCH1.Size = New System.Drawing.Size(73, 20)
        Me.lblprocessoutUnitsCH1.TabIndex = 253
        Me.lblprocessoutUnitsCH1.Text = "Units"
        '
        'DampingFall1
        '
        Me.DampingFall1.Location = New System.Drawing.Point(123, 156)
        Me.DampingFall1.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingFall1.Name = "DampingFall1"
        Me.DampingFall1.Size = New System.Drawing.Size(66, 22)
        Me.DampingFall1.TabIndex = 251
        '
        'DampingRise1
        '
        Me.DampingRise1.Location = New System.Drawing.Point(20, 156)
        Me.DampingRise1.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingRise1.Name = "DampingRise1"
        Me.DampingRise1.Size = New System.Drawing.Size(66, 22)
        Me.DampingRise1.TabIndex = 250
        '
        'Segments1
        '
        Me.Segments1.Location = New System.Drawing.Point(139, 183)
        Me.Segments1.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Segments1.Name = "Segments1"
        Me.Segments1.Size = New System.Drawing.Size(49, 22)
        Me.Segments1.TabIndex = 248
        Me.Segments1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'ProcessOut1high
        '
        Me.ProcessOut1high.DecimalPlaces = 3
        Me.ProcessOut1high.Location = New System.Drawing.Point(629, 95)
        Me.ProcessOut1high.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.ProcessOut1high.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.ProcessOut1high.Name = "ProcessOut1high"
        Me.ProcessOut1high.Size = New System.Drawing.Size(122, 22)
        Me.ProcessOut1high.TabIndex = 225
        '
        'ProcessOut1low
        '
        Me.ProcessOut1low.DecimalPlaces = 3
        Me.ProcessOut1low.Location = New System.Drawing.Point(461, 95)
        Me.ProcessOut1low.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.ProcessOut1low.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.ProcessOut1low.Name = "ProcessOut1low"
        Me.ProcessOut1low.Size = New System.Drawing.Size(122, 22)
        Me.ProcessOut1low.TabIndex = 224
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Location = New System.Drawing.Point(569, 156)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(75, 22)
        Me.upDownOut1Low.TabIndex = 223
        Me.upDownOut1Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblOut1ProcessUnits
        '
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(537, 69)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(70, 16)
        Me.lblOut1ProcessUnits.TabIndex = 222
        Me.lblOut1ProcessUnits.Text = "%"
        '
        'lblprocessoutToCh1
        '
        Me.lblprocessoutToCh1.AutoSize = True
        Me.lblprocessoutToCh1.Location = New System.Drawing.Point(602, 97)
        Me.lblprocessoutToCh1.Name = "lblprocessoutToCh1"
        Me.lblprocessoutToCh1.Size = New System.Drawing.Size(21, 16)
        Me.lblprocessoutToCh1.TabIndex = 220
        Me.lblprocessoutToCh1.Text = "to"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(435, 130)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 217
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(79, 211)
        Me.txtIn1ProcessUnits.MaxLength = 4
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(109, 22)
        Me.txtIn1ProcessUnits.TabIndex = 215
        Me.txtIn1ProcessUnits.Text = "PV"
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(17, 211)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'lblsegments1
        '
        Me.lblsegments1.Location = New System.Drawing.Point(17, 185)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(69, 20)
        Me.lblsegments1.TabIndex = 208
        Me.lblsegments1.Text = "Segments"
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridChannel1.Location = New System.Drawing.Point(208, 5)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(208, 223)
        Me.DataGridChannel1.TabIndex = 206
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel6.Controls.Add(Me.RadButtOut1mA)
        Me.Panel6.Location = New System.Drawing.Point(441, 156)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(106, 31)
        Me.Panel6.TabIndex = 205
        '
        'RadButtOut1Volts
        '
        Me.RadButtOut1Volts.AutoSize = True
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(57, 2)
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
        Me.RadButtOut1mA.Location = New System.Drawing.Point(3, 2)
        Me.RadButtOut1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut1mA.Name = "RadButtOut1mA"
        Me.RadButtOut1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut1mA.TabIndex = 0
        Me.RadButtOut1mA.TabStop = True
        Me.RadButtOut1mA.Text = "mA"
        Me.RadButtOut1mA.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(436, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 20)
        Me.Label18.TabIndex = 202
        '
        'RadButtIn1Volts
        '
        Me.RadButtIn1Volts.AutoSize = True
        Me.RadButtIn1Volts.Location = New System.Drawing.Point(169, 42)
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
        Me.RadButtIn1mA.Location = New System.Drawing.Point(119, 40)
        Me.RadButtIn1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1mA.Name = "RadButtIn1mA"
        Me.RadButtIn1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn1mA.TabIndex = 200
        Me.RadButtIn1mA.TabStop = True
        Me.RadButtIn1mA.Text = "mA"
        Me.RadButtIn1mA.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(650, 158)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 16)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "to"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Location = New System.Drawing.Point(677, 156)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(75, 22)
        Me.UpDownOut1High.TabIndex = 196
        Me.UpDownOut1High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(434, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG "
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(435, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 188
        Me.Label5.Text = "OUTPUT "
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Rise"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(53, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'cboOut1Source
        '
        Me.cboOut1Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOut1Source.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOut1Source.FormattingEnabled = True
        Me.cboOut1Source.Items.AddRange(New Object() {" CH1", " CH2", " Sum (CH1 +  CH2 )", " Difference (CH1 - CH2)", " Absolute Difference (CH1 - CH2) ", " Highest (CH1 or CH2)", " Lowest (CH1 or CH2)", " Multiple (CH1 * CH2)", " Divide   (CH1 / CH2)", " Square (CH1 ^ 2)", " Square (CH2 ^ 2)", " Average (CH1 CH2)", " Fixed @ Signal Out"})
        Me.cboOut1Source.Location = New System.Drawing.Point(514, 40)
        Me.cboOut1Source.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboOut1Source.MaxDropDownItems = 16
        Me.cboOut1Source.Name = "cboOut1Source"
        Me.cboOut1Source.Size = New System.Drawing.Size(237, 23)
        Me.cboOut1Source.TabIndex = 181
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblLoadCompCH2)
        Me.Panel2.Controls.Add(Me.ValueLoadComCH2)
        Me.Panel2.Controls.Add(Me.PresetInCh2)
        Me.Panel2.Controls.Add(Me.SetInPresetCh2)
        Me.Panel2.Controls.Add(Me.lblCh2DampingDescription)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.lblprocessoutUnitsCH2)
        Me.Panel2.Controls.Add(Me.DampingFall2)
        Me.Panel2.Controls.Add(Me.DampingRise2)
        Me.Panel2.Controls.Add(Me.segments2)
        Me.Panel2.Controls.Add(Me.ProcessOut2High)
        Me.Panel2.Controls.Add(Me.ProcessOut2Low)
        Me.Panel2.Controls.Add(Me.lblOut2ProcessUnits)
        Me.Panel2.Controls.Add(Me.lblprocessoutToCh2)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.txtIn2Processunits)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.lblsegments2)
        Me.Panel2.Controls.Add(Me.DataGridChannel2)
        Me.Panel2.Controls.Add(Me.RadButtIn2mA)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.RadButtIn2Volts)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.lblChannel2)
        Me.Panel2.Controls.Add(Me.txtTagNumber2)
        Me.Panel2.Controls.Add(Me.UpDownOut2High)
        Me.Panel2.Controls.Add(Me.UpDownOut2Low)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cboOut2Source)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(12, 277)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(759, 235)
        Me.Panel2.TabIndex = 183
        '
        'lblLoadCompCH2
        '
        Me.lblLoadCompCH2.Location = New System.Drawing.Point(435, 202)
        Me.lblLoadCompCH2.Name = "lblLoadCompCH2"
        Me.lblLoadCompCH2.Size = New System.Drawing.Size(214, 20)
        Me.lblLoadCompCH2.TabIndex = 262
        Me.lblLoadCompCH2.Text = "Enter Voltage O/p  Load in KΩ"
        '
        'ValueLoadComCH2
        '
        Me.ValueLoadComCH2.Location = New System.Drawing.Point(661, 200)
        Me.ValueLoadComCH2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.ValueLoadComCH2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ValueLoadComCH2.Name = "ValueLoadComCH2"
        Me.ValueLoadComCH2.Size = New System.Drawing.Size(77, 22)
        Me.ValueLoadComCH2.TabIndex = 261
        Me.ValueLoadComCH2.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'PresetInCh2
        '
        Me.PresetInCh2.DecimalPlaces = 3
        Me.PresetInCh2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetInCh2.Location = New System.Drawing.Point(99, 92)
        Me.PresetInCh2.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.PresetInCh2.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.PresetInCh2.Name = "PresetInCh2"
        Me.PresetInCh2.Size = New System.Drawing.Size(89, 22)
        Me.PresetInCh2.TabIndex = 259
        '
        'SetInPresetCh2
        '
        Me.SetInPresetCh2.AutoSize = True
        Me.SetInPresetCh2.Location = New System.Drawing.Point(20, 72)
        Me.SetInPresetCh2.Name = "SetInPresetCh2"
        Me.SetInPresetCh2.Size = New System.Drawing.Size(109, 20)
        Me.SetInPresetCh2.TabIndex = 258
        Me.SetInPresetCh2.Text = "Input Preset"
        Me.SetInPresetCh2.UseVisualStyleBackColor = True
        '
        'lblCh2DampingDescription
        '
        Me.lblCh2DampingDescription.Location = New System.Drawing.Point(4, 115)
        Me.lblCh2DampingDescription.Name = "lblCh2DampingDescription"
        Me.lblCh2DampingDescription.Size = New System.Drawing.Size(174, 20)
        Me.lblCh2DampingDescription.TabIndex = 256
        Me.lblCh2DampingDescription.Text = "Damping Seconds/Volt"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(120, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 20)
        Me.Label28.TabIndex = 253
        Me.Label28.Text = "Fall"
        '
        'lblprocessoutUnitsCH2
        '
        Me.lblprocessoutUnitsCH2.Location = New System.Drawing.Point(458, 69)
        Me.lblprocessoutUnitsCH2.Name = "lblprocessoutUnitsCH2"
        Me.lblprocessoutUnitsCH2.Size = New System.Drawing.Size(48, 20)
        Me.lblprocessoutUnitsCH2.TabIndex = 252
        Me.lblprocessoutUnitsCH2.Text = "Units"
        '
        'DampingFall2
        '
        Me.DampingFall2.Location = New System.Drawing.Point(122, 157)
        Me.DampingFall2.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingFall2.Name = "DampingFall2"
        Me.DampingFall2.Size = New System.Drawing.Size(66, 22)
        Me.DampingFall2.TabIndex = 250
        '
        'DampingRise2
        '
        Me.DampingRise2.Location = New System.Drawing.Point(20, 157)
        Me.DampingRise2.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingRise2.Name = "DampingRise2"
        Me.DampingRise2.Size = New System.Drawing.Size(66, 22)
        Me.DampingRise2.TabIndex = 249
        '
        'segments2
        '
        Me.segments2.Location = New System.Drawing.Point(139, 180)
        Me.segments2.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments2.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.segments2.Name = "segments2"
        Me.segments2.Size = New System.Drawing.Size(49, 22)
        Me.segments2.TabIndex = 248
        Me.segments2.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'ProcessOut2High
        '
        Me.ProcessOut2High.DecimalPlaces = 3
        Me.ProcessOut2High.Location = New System.Drawing.Point(629, 92)
        Me.ProcessOut2High.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.ProcessOut2High.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProcessOut2High.Name = "ProcessOut2High"
        Me.ProcessOut2High.Size = New System.Drawing.Size(122, 22)
        Me.ProcessOut2High.TabIndex = 228
        '
        'ProcessOut2Low
        '
        Me.ProcessOut2Low.DecimalPlaces = 3
        Me.ProcessOut2Low.Location = New System.Drawing.Point(461, 92)
        Me.ProcessOut2Low.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.ProcessOut2Low.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProcessOut2Low.Name = "ProcessOut2Low"
        Me.ProcessOut2Low.Size = New System.Drawing.Size(122, 22)
        Me.ProcessOut2Low.TabIndex = 227
        '
        'lblOut2ProcessUnits
        '
        Me.lblOut2ProcessUnits.Location = New System.Drawing.Point(537, 69)
        Me.lblOut2ProcessUnits.Name = "lblOut2ProcessUnits"
        Me.lblOut2ProcessUnits.Size = New System.Drawing.Size(70, 16)
        Me.lblOut2ProcessUnits.TabIndex = 226
        Me.lblOut2ProcessUnits.Text = "%"
        '
        'lblprocessoutToCh2
        '
        Me.lblprocessoutToCh2.AutoSize = True
        Me.lblprocessoutToCh2.Location = New System.Drawing.Point(602, 94)
        Me.lblprocessoutToCh2.Name = "lblprocessoutToCh2"
        Me.lblprocessoutToCh2.Size = New System.Drawing.Size(21, 16)
        Me.lblprocessoutToCh2.TabIndex = 224
        Me.lblprocessoutToCh2.Text = "to"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(435, 135)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(135, 20)
        Me.Label39.TabIndex = 217
        Me.Label39.Text = "OUTPUT SIGNAL"
        '
        'txtIn2Processunits
        '
        Me.txtIn2Processunits.Location = New System.Drawing.Point(79, 203)
        Me.txtIn2Processunits.MaxLength = 4
        Me.txtIn2Processunits.Name = "txtIn2Processunits"
        Me.txtIn2Processunits.Size = New System.Drawing.Size(109, 22)
        Me.txtIn2Processunits.TabIndex = 216
        Me.txtIn2Processunits.Text = "PV"
        Me.txtIn2Processunits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(14, 203)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 20)
        Me.Label36.TabIndex = 215
        Me.Label36.Text = "Units"
        '
        'lblsegments2
        '
        Me.lblsegments2.Location = New System.Drawing.Point(14, 182)
        Me.lblsegments2.Name = "lblsegments2"
        Me.lblsegments2.Size = New System.Drawing.Size(72, 17)
        Me.lblsegments2.TabIndex = 209
        Me.lblsegments2.Text = "Segments"
        '
        'DataGridChannel2
        '
        Me.DataGridChannel2.AllowUserToAddRows = False
        Me.DataGridChannel2.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridChannel2.Location = New System.Drawing.Point(211, 7)
        Me.DataGridChannel2.Name = "DataGridChannel2"
        Me.DataGridChannel2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel2.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridChannel2.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel2.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel2.Size = New System.Drawing.Size(205, 223)
        Me.DataGridChannel2.TabIndex = 207
        '
        'RadButtIn2mA
        '
        Me.RadButtIn2mA.AutoSize = True
        Me.RadButtIn2mA.Location = New System.Drawing.Point(119, 38)
        Me.RadButtIn2mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn2mA.Name = "RadButtIn2mA"
        Me.RadButtIn2mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn2mA.TabIndex = 201
        Me.RadButtIn2mA.TabStop = True
        Me.RadButtIn2mA.Text = "mA"
        Me.RadButtIn2mA.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadButtOut2Volts)
        Me.Panel5.Controls.Add(Me.RadButtOut2mA)
        Me.Panel5.Location = New System.Drawing.Point(439, 157)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(106, 32)
        Me.Panel5.TabIndex = 204
        '
        'RadButtOut2Volts
        '
        Me.RadButtOut2Volts.AutoSize = True
        Me.RadButtOut2Volts.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RadButtOut2Volts.Location = New System.Drawing.Point(60, 8)
        Me.RadButtOut2Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut2Volts.Name = "RadButtOut2Volts"
        Me.RadButtOut2Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtOut2Volts.TabIndex = 1
        Me.RadButtOut2Volts.TabStop = True
        Me.RadButtOut2Volts.Text = "V"
        Me.RadButtOut2Volts.UseVisualStyleBackColor = True
        '
        'RadButtOut2mA
        '
        Me.RadButtOut2mA.AutoSize = True
        Me.RadButtOut2mA.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RadButtOut2mA.Location = New System.Drawing.Point(3, 8)
        Me.RadButtOut2mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtOut2mA.Name = "RadButtOut2mA"
        Me.RadButtOut2mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtOut2mA.TabIndex = 0
        Me.RadButtOut2mA.TabStop = True
        Me.RadButtOut2mA.Text = "mA"
        Me.RadButtOut2mA.UseVisualStyleBackColor = True
        '
        'RadButtIn2Volts
        '
        Me.RadButtIn2Volts.AutoSize = True
        Me.RadButtIn2Volts.Location = New System.Drawing.Point(169, 38)
        Me.RadButtIn2Volts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn2Volts.Name = "RadButtIn2Volts"
        Me.RadButtIn2Volts.Size = New System.Drawing.Size(36, 20)
        Me.RadButtIn2Volts.TabIndex = 202
        Me.RadButtIn2Volts.TabStop = True
        Me.RadButtIn2Volts.Text = "V"
        Me.RadButtIn2Volts.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(435, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 16)
        Me.Label8.TabIndex = 185
        Me.Label8.Text = "TAG "
        '
        'UpDownOut2High
        '
        Me.UpDownOut2High.DecimalPlaces = 3
        Me.UpDownOut2High.Location = New System.Drawing.Point(677, 157)
        Me.UpDownOut2High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut2High.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2High.Name = "UpDownOut2High"
        Me.UpDownOut2High.Size = New System.Drawing.Size(75, 22)
        Me.UpDownOut2High.TabIndex = 199
        Me.UpDownOut2High.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'UpDownOut2Low
        '
        Me.UpDownOut2Low.DecimalPlaces = 3
        Me.UpDownOut2Low.Location = New System.Drawing.Point(569, 157)
        Me.UpDownOut2Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut2Low.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.UpDownOut2Low.Name = "UpDownOut2Low"
        Me.UpDownOut2Low.Size = New System.Drawing.Size(75, 22)
        Me.UpDownOut2Low.TabIndex = 198
        Me.UpDownOut2Low.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(650, 159)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 16)
        Me.Label30.TabIndex = 197
        Me.Label30.Text = "to"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(439, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 20)
        Me.Label12.TabIndex = 189
        Me.Label12.Text = "OUTPUT"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 20)
        Me.Label10.TabIndex = 187
        Me.Label10.Text = "Rise"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(53, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 16)
        Me.Label9.TabIndex = 186
        Me.Label9.Text = "INPUT"
        '
        'cboOut2Source
        '
        Me.cboOut2Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOut2Source.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOut2Source.FormattingEnabled = True
        Me.cboOut2Source.Items.AddRange(New Object() {" CH1", " CH2", " Sum (CH1 +  CH2 )", " Difference (CH1 - CH2)", " Absolute Difference (CH1 - CH2) ", " Highest (CH1 or CH2)", " Lowest (CH1 or CH2)", " Multiple (CH1 * CH2)", " Divide   (CH1 / CH2)", " Square (CH1 ^ 2)", " Square (CH2 ^ 2)", " Average (CH1 CH2)", " Fixed @ Signal Out"})
        Me.cboOut2Source.Location = New System.Drawing.Point(514, 39)
        Me.cboOut2Source.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboOut2Source.MaxDropDownItems = 16
        Me.cboOut2Source.Name = "cboOut2Source"
        Me.cboOut2Source.Size = New System.Drawing.Size(237, 23)
        Me.cboOut2Source.TabIndex = 182
        '
        'Panel3
        '
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblCh1ProcessOut)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.lblconditionedInSignal1)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(777, 31)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(106, 199)
        Me.Panel3.TabIndex = 185
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "Process Out"
        '
        'lblCh1ProcessOut
        '
        Me.lblCh1ProcessOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1ProcessOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1ProcessOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1ProcessOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1ProcessOut.Location = New System.Drawing.Point(3, 112)
        Me.lblCh1ProcessOut.Name = "lblCh1ProcessOut"
        Me.lblCh1ProcessOut.Size = New System.Drawing.Size(98, 18)
        Me.lblCh1ProcessOut.TabIndex = 154
        Me.lblCh1ProcessOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 153
        Me.Label14.Text = "Damped Signal"
        '
        'lblconditionedInSignal1
        '
        Me.lblconditionedInSignal1.BackColor = System.Drawing.Color.Black
        Me.lblconditionedInSignal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblconditionedInSignal1.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblconditionedInSignal1.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblconditionedInSignal1.Location = New System.Drawing.Point(2, 47)
        Me.lblconditionedInSignal1.Name = "lblconditionedInSignal1"
        Me.lblconditionedInSignal1.Size = New System.Drawing.Size(98, 18)
        Me.lblconditionedInSignal1.TabIndex = 152
        Me.lblconditionedInSignal1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 165)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 13)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Output Signal"
        '
        'lblCh1PerOut
        '
        Me.lblCh1PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1PerOut.Location = New System.Drawing.Point(2, 143)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(98, 18)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(3, 80)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(98, 18)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut1Signal.Location = New System.Drawing.Point(3, 178)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(98, 18)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(3, 16)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(98, 18)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Input Signal"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(5, -1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Input Signal"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Output Signal"
        '
        'lblIn2Signal
        '
        Me.lblIn2Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn2Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn2Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn2Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn2Signal.Location = New System.Drawing.Point(3, 12)
        Me.lblIn2Signal.Name = "lblIn2Signal"
        Me.lblIn2Signal.Size = New System.Drawing.Size(98, 18)
        Me.lblIn2Signal.TabIndex = 147
        Me.lblIn2Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut2Signal
        '
        Me.lblOut2Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut2Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut2Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut2Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut2Signal.Location = New System.Drawing.Point(3, 173)
        Me.lblOut2Signal.Name = "lblOut2Signal"
        Me.lblOut2Signal.Size = New System.Drawing.Size(98, 18)
        Me.lblOut2Signal.TabIndex = 148
        Me.lblOut2Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.lblCh2ProcessOut)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.lblconditionedInSignal2)
        Me.Panel4.Controls.Add(Me.lblCh2PerOut)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.lblCh2Process)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.lblOut2Signal)
        Me.Panel4.Controls.Add(Me.lblIn2Signal)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(777, 316)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(106, 196)
        Me.Panel4.TabIndex = 186
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 13)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "Process Out"
        '
        'lblCh2ProcessOut
        '
        Me.lblCh2ProcessOut.BackColor = System.Drawing.Color.Black
        Me.lblCh2ProcessOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh2ProcessOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh2ProcessOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh2ProcessOut.Location = New System.Drawing.Point(3, 111)
        Me.lblCh2ProcessOut.Name = "lblCh2ProcessOut"
        Me.lblCh2ProcessOut.Size = New System.Drawing.Size(98, 18)
        Me.lblCh2ProcessOut.TabIndex = 155
        Me.lblCh2ProcessOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 33)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(92, 13)
        Me.Label31.TabIndex = 154
        Me.Label31.Text = "Damped Signal"
        '
        'lblconditionedInSignal2
        '
        Me.lblconditionedInSignal2.BackColor = System.Drawing.Color.Black
        Me.lblconditionedInSignal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblconditionedInSignal2.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblconditionedInSignal2.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblconditionedInSignal2.Location = New System.Drawing.Point(3, 46)
        Me.lblconditionedInSignal2.Name = "lblconditionedInSignal2"
        Me.lblconditionedInSignal2.Size = New System.Drawing.Size(98, 18)
        Me.lblconditionedInSignal2.TabIndex = 153
        Me.lblconditionedInSignal2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCh2PerOut
        '
        Me.lblCh2PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh2PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh2PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh2PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh2PerOut.Location = New System.Drawing.Point(3, 142)
        Me.lblCh2PerOut.Name = "lblCh2PerOut"
        Me.lblCh2PerOut.Size = New System.Drawing.Size(98, 18)
        Me.lblCh2PerOut.TabIndex = 152
        Me.lblCh2PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(3, 129)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 13)
        Me.Label42.TabIndex = 151
        Me.Label42.Text = "% Output"
        '
        'lblCh2Process
        '
        Me.lblCh2Process.BackColor = System.Drawing.Color.Black
        Me.lblCh2Process.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh2Process.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh2Process.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh2Process.Location = New System.Drawing.Point(3, 77)
        Me.lblCh2Process.Name = "lblCh2Process"
        Me.lblCh2Process.Size = New System.Drawing.Size(98, 18)
        Me.lblCh2Process.TabIndex = 150
        Me.lblCh2Process.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 149
        Me.Label15.Text = "Process"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator9, Me.ToolStripButtonHelp, Me.ToolStripSeparator8, Me.ToolStripWarning})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(895, 25)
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file into the editor." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device. "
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an adjustable rate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains" & _
            " the instructions."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync."
        Me.ToolStripWarning.Visible = False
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
        Me.PanelMonitor.Location = New System.Drawing.Point(777, 231)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(106, 82)
        Me.PanelMonitor.TabIndex = 191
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
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Location = New System.Drawing.Point(8, 32)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 20)
        Me.ScanRate.TabIndex = 154
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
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
        Me.ButtonScreen.Location = New System.Drawing.Point(78, 29)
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
        Me.ButtonHalt.Location = New System.Drawing.Point(79, 29)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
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
        'VALNOTRA1750_M
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(895, 515)
        Me.Controls.Add(Me.PanelMonitor)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1750_M"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1750M - DIN RAIL MOUNTED DUAL CHANNEL MATHS  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelSampleRate.ResumeLayout(False)
        CType(Me.PresetInCh1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueLoadComCH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingFall1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingRise1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Segments1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut1high, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut1low, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ValueLoadComCH2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PresetInCh2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingFall2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingRise2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.segments2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOut2Low, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.UpDownOut2High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut2Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
