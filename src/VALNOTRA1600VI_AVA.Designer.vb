Partial Class VALNOTRA1600VI_AVA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1600VI_AVA))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboMaths1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Segments = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DampingFall = New System.Windows.Forms.NumericUpDown()
        Me.DampingRise = New System.Windows.Forms.NumericUpDown()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblsegments1 = New System.Windows.Forms.Label()
        Me.RadButtIn1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtIn1mA = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.UpDownIn1High = New System.Windows.Forms.NumericUpDown()
        Me.UpDownIn1Low = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MathsNote = New System.Windows.Forms.Label()
        Me.lblOutProcessUnits = New System.Windows.Forms.Label()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.UpDownProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.upDownProcessOutLow = New System.Windows.Forms.NumericUpDown()
        Me.RadButtOut1BipolarVolts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1Volts = New System.Windows.Forms.RadioButton()
        Me.RadButtOut1mA = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown()
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingFall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DampingRise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownIn1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownIn1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.UpDownProcessOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownProcessOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(15, 319)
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
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cboMaths1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Segments)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.DampingFall)
        Me.Panel1.Controls.Add(Me.DampingRise)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.DataGridChannel1)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessUnits)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lblsegments1)
        Me.Panel1.Controls.Add(Me.RadButtIn1Volts)
        Me.Panel1.Controls.Add(Me.RadButtIn1mA)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.UpDownIn1High)
        Me.Panel1.Controls.Add(Me.UpDownIn1Low)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 39)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(419, 475)
        Me.Panel1.TabIndex = 182
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 278)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 17)
        Me.Label9.TabIndex = 255
        Me.Label9.Text = "MATHS"
        '
        'cboMaths1
        '
        Me.cboMaths1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaths1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMaths1.FormattingEnabled = True
        Me.cboMaths1.Items.AddRange(New Object() {"Linear", "^(1/2) ", "^(1/3)", "^(3/2)", "^(5/2)", "^(2)", "^(3)"})
        Me.cboMaths1.Location = New System.Drawing.Point(117, 304)
        Me.cboMaths1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboMaths1.Name = "cboMaths1"
        Me.cboMaths1.Size = New System.Drawing.Size(83, 23)
        Me.cboMaths1.TabIndex = 254
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(21, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 20)
        Me.Label8.TabIndex = 253
        Me.Label8.Text = "Range"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 17)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "DAMPING"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 15)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "Seconds  full scale change"
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(151, 376)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(49, 22)
        Me.Segments.TabIndex = 248
        Me.Segments.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(55, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 20)
        Me.Label7.TabIndex = 219
        Me.Label7.Text = "Fall "
        '
        'DampingFall
        '
        Me.DampingFall.Location = New System.Drawing.Point(134, 241)
        Me.DampingFall.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingFall.Name = "DampingFall"
        Me.DampingFall.Size = New System.Drawing.Size(66, 22)
        Me.DampingFall.TabIndex = 218
        '
        'DampingRise
        '
        Me.DampingRise.Location = New System.Drawing.Point(134, 213)
        Me.DampingRise.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.DampingRise.Name = "DampingRise"
        Me.DampingRise.Size = New System.Drawing.Size(66, 22)
        Me.DampingRise.TabIndex = 217
        '
        'LBLtITLE
        '
        Me.LBLtITLE.AutoSize = True
        Me.LBLtITLE.Location = New System.Drawing.Point(81, 9)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(57, 16)
        Me.LBLtITLE.TabIndex = 216
        Me.LBLtITLE.Text = "Current"
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Honeydew
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridChannel1.Location = New System.Drawing.Point(206, 5)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(208, 461)
        Me.DataGridChannel1.TabIndex = 206
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(133, 411)
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(67, 22)
        Me.txtIn1ProcessUnits.TabIndex = 215
        Me.txtIn1ProcessUnits.Text = "PV"
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(53, 414)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(15, 346)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 17)
        Me.Label26.TabIndex = 209
        Me.Label26.Text = "PROCESS"
        '
        'lblsegments1
        '
        Me.lblsegments1.Location = New System.Drawing.Point(53, 378)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(69, 20)
        Me.lblsegments1.TabIndex = 208
        Me.lblsegments1.Text = "Segments"
        '
        'RadButtIn1Volts
        '
        Me.RadButtIn1Volts.AutoSize = True
        Me.RadButtIn1Volts.Location = New System.Drawing.Point(98, 40)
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
        Me.RadButtIn1mA.Location = New System.Drawing.Point(27, 40)
        Me.RadButtIn1mA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtIn1mA.Name = "RadButtIn1mA"
        Me.RadButtIn1mA.Size = New System.Drawing.Size(48, 20)
        Me.RadButtIn1mA.TabIndex = 200
        Me.RadButtIn1mA.TabStop = True
        Me.RadButtIn1mA.Text = "mA"
        Me.RadButtIn1mA.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(108, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'UpDownIn1High
        '
        Me.UpDownIn1High.DecimalPlaces = 3
        Me.UpDownIn1High.Location = New System.Drawing.Point(135, 104)
        Me.UpDownIn1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn1High.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn1High.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn1High.Name = "UpDownIn1High"
        Me.UpDownIn1High.Size = New System.Drawing.Size(71, 22)
        Me.UpDownIn1High.TabIndex = 194
        '
        'UpDownIn1Low
        '
        Me.UpDownIn1Low.DecimalPlaces = 3
        Me.UpDownIn1Low.Location = New System.Drawing.Point(19, 104)
        Me.UpDownIn1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownIn1Low.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.UpDownIn1Low.Minimum = New Decimal(New Integer() {55, 0, 0, -2147483648})
        Me.UpDownIn1Low.Name = "UpDownIn1Low"
        Me.UpDownIn1Low.Size = New System.Drawing.Size(83, 22)
        Me.UpDownIn1Low.TabIndex = 193
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(55, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Rise"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 291)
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
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.lblch1EleVal)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(739, 39)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(150, 475)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 345)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(133, 118)
        Me.PanelMonitor.TabIndex = 158
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(23, 55)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 158
        Me.ScanRate.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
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
        Me.lblMonitor.Location = New System.Drawing.Point(9, 1)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(115, 26)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(108, 55)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(107, 55)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 16)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Elec Value"
        '
        'lblch1EleVal
        '
        Me.lblch1EleVal.BackColor = System.Drawing.Color.Black
        Me.lblch1EleVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblch1EleVal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblch1EleVal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblch1EleVal.Location = New System.Drawing.Point(10, 120)
        Me.lblch1EleVal.Name = "lblch1EleVal"
        Me.lblch1EleVal.Size = New System.Drawing.Size(120, 30)
        Me.lblch1EleVal.TabIndex = 153
        Me.lblch1EleVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 279)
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
        Me.lblCh1PerOut.Location = New System.Drawing.Point(10, 240)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(120, 30)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(10, 180)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(120, 30)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 161)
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
        Me.lblOut1Signal.Location = New System.Drawing.Point(10, 300)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(120, 30)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(10, 60)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(120, 30)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 219)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output Signal"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 40)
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
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator8, Me.Warning, Me.ToolStripSeparator9, Me.Help})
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileLoad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configura" & _
    "tion."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporaril" & _
    "y saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an adjustable rate."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.Red
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = My.Resources.Resources.synchronization5_red_90
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 22)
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
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.MathsNote)
        Me.Panel2.Controls.Add(Me.lblOutProcessUnits)
        Me.Panel2.Controls.Add(Me.labelLiveCal)
        Me.Panel2.Controls.Add(Me.cmdCal20mA)
        Me.Panel2.Controls.Add(Me.cmdCal4mA)
        Me.Panel2.Controls.Add(Me.UpDownProcessOutHigh)
        Me.Panel2.Controls.Add(Me.upDownProcessOutLow)
        Me.Panel2.Controls.Add(Me.RadButtOut1BipolarVolts)
        Me.Panel2.Controls.Add(Me.RadButtOut1Volts)
        Me.Panel2.Controls.Add(Me.RadButtOut1mA)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.UpDownOut1High)
        Me.Panel2.Controls.Add(Me.upDownOut1Low)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtTagNumber1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(434, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(296, 475)
        Me.Panel2.TabIndex = 192
        '
        'MathsNote
        '
        Me.MathsNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MathsNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MathsNote.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MathsNote.Location = New System.Drawing.Point(15, 346)
        Me.MathsNote.Name = "MathsNote"
        Me.MathsNote.Size = New System.Drawing.Size(268, 117)
        Me.MathsNote.TabIndex = 251
        Me.MathsNote.Text = resources.GetString("MathsNote.Text")
        '
        'lblOutProcessUnits
        '
        Me.lblOutProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutProcessUnits.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblOutProcessUnits.Location = New System.Drawing.Point(210, 10)
        Me.lblOutProcessUnits.Name = "lblOutProcessUnits"
        Me.lblOutProcessUnits.Size = New System.Drawing.Size(73, 20)
        Me.lblOutProcessUnits.TabIndex = 250
        Me.lblOutProcessUnits.Text = "PV"
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(12, 99)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(131, 20)
        Me.labelLiveCal.TabIndex = 249
        Me.labelLiveCal.Text = "Active Range"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal20mA.Location = New System.Drawing.Point(176, 122)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal20mA.TabIndex = 248
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = False
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCal4mA.Location = New System.Drawing.Point(28, 122)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal4mA.TabIndex = 247
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = False
        '
        'UpDownProcessOutHigh
        '
        Me.UpDownProcessOutHigh.DecimalPlaces = 3
        Me.UpDownProcessOutHigh.Location = New System.Drawing.Point(176, 67)
        Me.UpDownProcessOutHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.UpDownProcessOutHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownProcessOutHigh.Name = "UpDownProcessOutHigh"
        Me.UpDownProcessOutHigh.Size = New System.Drawing.Size(113, 23)
        Me.UpDownProcessOutHigh.TabIndex = 238
        '
        'upDownProcessOutLow
        '
        Me.upDownProcessOutLow.DecimalPlaces = 3
        Me.upDownProcessOutLow.Location = New System.Drawing.Point(24, 67)
        Me.upDownProcessOutLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.upDownProcessOutLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.upDownProcessOutLow.Name = "upDownProcessOutLow"
        Me.upDownProcessOutLow.Size = New System.Drawing.Size(113, 23)
        Me.upDownProcessOutLow.TabIndex = 237
        '
        'RadButtOut1BipolarVolts
        '
        Me.RadButtOut1BipolarVolts.AutoSize = True
        Me.RadButtOut1BipolarVolts.Location = New System.Drawing.Point(116, 202)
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
        Me.RadButtOut1Volts.Location = New System.Drawing.Point(71, 202)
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
        Me.RadButtOut1mA.Location = New System.Drawing.Point(21, 202)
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
        Me.Label41.Location = New System.Drawing.Point(143, 69)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "To"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 174)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(104, 247)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Location = New System.Drawing.Point(137, 245)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UpDownOut1High.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(83, 23)
        Me.UpDownOut1High.TabIndex = 226
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Location = New System.Drawing.Point(15, 245)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.upDownOut1Low.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(84, 23)
        Me.upDownOut1Low.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "PROCESS OUTPUT "
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'VALNOTRA1600VI_AVA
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
        Me.Name = "VALNOTRA1600VI_AVA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1600VI - DIN RAIL MOUNTED PROCESS MATHS  BLOCK"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingFall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DampingRise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownIn1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownIn1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.UpDownProcessOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownProcessOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
