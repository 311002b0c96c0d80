Partial Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1600T_PRO))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblInputUnits = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Segments = New System.Windows.Forms.NumericUpDown()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.RadioButtonmV = New System.Windows.Forms.RadioButton()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblsegments1 = New System.Windows.Forms.Label()
        Me.RadButtInSlide = New System.Windows.Forms.RadioButton()
        Me.RadButtInKohms = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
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
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblOutputProcessUnits = New System.Windows.Forms.Label()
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
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(19, 372)
        Me.txtTagNumber1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(268, 20)
        Me.txtTagNumber1.TabIndex = 159
        Me.txtTagNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblInputUnits)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Segments)
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.RadioButtonmV)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.DataGridChannel1)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessUnits)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.lblsegments1)
        Me.Panel1.Controls.Add(Me.RadButtInSlide)
        Me.Panel1.Controls.Add(Me.RadButtInKohms)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(452, 476)
        Me.Panel1.TabIndex = 182
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 20)
        Me.Label8.TabIndex = 253
        Me.Label8.Text = "Select Input"
        '
        'lblInputUnits
        '
        Me.lblInputUnits.Location = New System.Drawing.Point(158, 84)
        Me.lblInputUnits.Name = "lblInputUnits"
        Me.lblInputUnits.Size = New System.Drawing.Size(53, 20)
        Me.lblInputUnits.TabIndex = 252
        Me.lblInputUnits.Text = "Ohms"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 20)
        Me.Label7.TabIndex = 251
        Me.Label7.Text = "Signal"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 20)
        Me.Label4.TabIndex = 250
        Me.Label4.Text = "Full Input Range"
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(183, 325)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(49, 22)
        Me.Segments.TabIndex = 248
        Me.Segments.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(170, 264)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(62, 22)
        Me.filter.TabIndex = 232
        '
        'LBLtITLE
        '
        Me.LBLtITLE.BackColor = System.Drawing.Color.White
        Me.LBLtITLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLtITLE.Location = New System.Drawing.Point(114, 48)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(118, 20)
        Me.LBLtITLE.TabIndex = 226
        Me.LBLtITLE.Text = "  "
        Me.LBLtITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonmV
        '
        Me.RadioButtonmV.AutoSize = True
        Me.RadioButtonmV.Location = New System.Drawing.Point(109, 189)
        Me.RadioButtonmV.Name = "RadioButtonmV"
        Me.RadioButtonmV.Size = New System.Drawing.Size(48, 20)
        Me.RadioButtonmV.TabIndex = 222
        Me.RadioButtonmV.TabStop = True
        Me.RadioButtonmV.Text = "mV"
        Me.RadioButtonmV.UseVisualStyleBackColor = True
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(150, 118)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(32, 118)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(85, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        Me.DataGridChannel1.AllowUserToResizeColumns = False
        Me.DataGridChannel1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Honeydew
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridChannel1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridChannel1.Location = New System.Drawing.Point(238, 3)
        Me.DataGridChannel1.MultiSelect = False
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(209, 461)
        Me.DataGridChannel1.TabIndex = 206
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(123, 383)
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(109, 22)
        Me.txtIn1ProcessUnits.TabIndex = 215
        Me.txtIn1ProcessUnits.Text = "PV"
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(24, 383)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'lblsegments1
        '
        Me.lblsegments1.Location = New System.Drawing.Point(24, 327)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(69, 20)
        Me.lblsegments1.TabIndex = 208
        Me.lblsegments1.Text = "Segments"
        '
        'RadButtInSlide
        '
        Me.RadButtInSlide.AutoSize = True
        Me.RadButtInSlide.Location = New System.Drawing.Point(26, 214)
        Me.RadButtInSlide.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtInSlide.Name = "RadButtInSlide"
        Me.RadButtInSlide.Size = New System.Drawing.Size(94, 20)
        Me.RadButtInSlide.TabIndex = 201
        Me.RadButtInSlide.TabStop = True
        Me.RadButtInSlide.Text = "Slide wire"
        Me.RadButtInSlide.UseVisualStyleBackColor = True
        '
        'RadButtInKohms
        '
        Me.RadButtInKohms.AutoSize = True
        Me.RadButtInKohms.Location = New System.Drawing.Point(26, 189)
        Me.RadButtInKohms.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtInKohms.Name = "RadButtInKohms"
        Me.RadButtInKohms.Size = New System.Drawing.Size(63, 20)
        Me.RadButtInKohms.TabIndex = 200
        Me.RadButtInKohms.TabStop = True
        Me.RadButtInKohms.Text = "ohms"
        Me.RadButtInKohms.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(123, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 265)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Filter (S)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG  NUMBER"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Panel3.Location = New System.Drawing.Point(763, 29)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(128, 478)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 302)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(114, 155)
        Me.PanelMonitor.TabIndex = 157
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(6, 70)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.BackColor = System.Drawing.Color.AliceBlue
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(2, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(112, 32)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(87, 70)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(24, 24)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(87, 70)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(24, 24)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 210)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Output Signal"
        '
        'lblCh1PerOut
        '
        Me.lblCh1PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1PerOut.Location = New System.Drawing.Point(10, 170)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(110, 30)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(10, 110)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(110, 30)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut1Signal.Location = New System.Drawing.Point(10, 230)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(110, 30)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(10, 50)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(110, 30)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 150)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Input  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "DATA"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblOutputProcessUnits)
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
        Me.Panel2.Location = New System.Drawing.Point(464, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(293, 476)
        Me.Panel2.TabIndex = 192
        '
        'lblOutputProcessUnits
        '
        Me.lblOutputProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOutputProcessUnits.Location = New System.Drawing.Point(95, 52)
        Me.lblOutputProcessUnits.Name = "lblOutputProcessUnits"
        Me.lblOutputProcessUnits.Size = New System.Drawing.Size(40, 20)
        Me.lblOutputProcessUnits.TabIndex = 250
        Me.lblOutputProcessUnits.Text = "PV"
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(16, 131)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(131, 20)
        Me.labelLiveCal.TabIndex = 246
        Me.labelLiveCal.Text = "Active Range"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA.Location = New System.Drawing.Point(165, 159)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal20mA.TabIndex = 245
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA.Location = New System.Drawing.Point(26, 159)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal4mA.TabIndex = 244
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        '
        'UpDownOutHigh
        '
        Me.UpDownOutHigh.DecimalPlaces = 2
        Me.UpDownOutHigh.Location = New System.Drawing.Point(158, 84)
        Me.UpDownOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutHigh.Name = "UpDownOutHigh"
        Me.UpDownOutHigh.Size = New System.Drawing.Size(100, 23)
        Me.UpDownOutHigh.TabIndex = 238
        '
        'UpDownOutLow
        '
        Me.UpDownOutLow.DecimalPlaces = 2
        Me.UpDownOutLow.Location = New System.Drawing.Point(19, 84)
        Me.UpDownOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutLow.Name = "UpDownOutLow"
        Me.UpDownOutLow.Size = New System.Drawing.Size(100, 23)
        Me.UpDownOutLow.TabIndex = 237
        '
        'RadButtOut1BipolarVolts
        '
        Me.RadButtOut1BipolarVolts.AutoSize = True
        Me.RadButtOut1BipolarVolts.Location = New System.Drawing.Point(161, 219)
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
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(96, 220)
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
        Me.RadButtOut1mA.Location = New System.Drawing.Point(21, 222)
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
        Me.Label41.Location = New System.Drawing.Point(125, 89)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "To"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 200)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(16, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(73, 20)
        Me.Label37.TabIndex = 230
        Me.Label37.Text = "Range in "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(128, 268)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Location = New System.Drawing.Point(165, 266)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UpDownOut1High.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(93, 23)
        Me.UpDownOut1High.TabIndex = 226
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Location = New System.Drawing.Point(19, 265)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.upDownOut1Low.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(100, 23)
        Me.upDownOut1Low.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "OUTPUT "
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to" & _
            " device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration" & _
            " from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configurat" & _
            "ion to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration fi" & _
            "le into the editor."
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from" & _
            " device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the" & _
            " configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily sa" & _
            "ved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an a" & _
            "djustable rate."
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.Red
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = My.Resources.Resources.synchronization5_red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 22)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync."
        Me.Warning.Visible = False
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which conta" & _
            "ins the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome scre" & _
            "en." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripSeparator4, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'VALNOTRA1600T_PRO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 518)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1600T_PRO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1600T_process - DIN RAIL MOUNTED CONDITIONER  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
