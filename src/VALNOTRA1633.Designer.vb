Partial Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1633))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Segments = New System.Windows.Forms.NumericUpDown()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.PanelTempUnits = New System.Windows.Forms.Panel()
        Me.DegF = New System.Windows.Forms.RadioButton()
        Me.DegC = New System.Windows.Forms.RadioButton()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.cmdProcess = New System.Windows.Forms.Button()
        Me.cmdRTD = New System.Windows.Forms.Button()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.cboRTD = New System.Windows.Forms.ComboBox()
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
        Me.TripBState = New System.Windows.Forms.Label()
        Me.TripAState = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCh1Proces = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LowBandB = New System.Windows.Forms.NumericUpDown()
        Me.LowBandA = New System.Windows.Forms.NumericUpDown()
        Me.DeadBandB = New System.Windows.Forms.NumericUpDown()
        Me.HighBandB = New System.Windows.Forms.NumericUpDown()
        Me.DeadBandA = New System.Windows.Forms.NumericUpDown()
        Me.HighBandA = New System.Windows.Forms.NumericUpDown()
        Me.SetPointB = New System.Windows.Forms.NumericUpDown()
        Me.SetPointA = New System.Windows.Forms.NumericUpDown()
        Me.lblDeadBandB = New System.Windows.Forms.Label()
        Me.lblDeadBandA = New System.Windows.Forms.Label()
        Me.lblHighBandB = New System.Windows.Forms.Label()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.cboTripActionB = New System.Windows.Forms.ComboBox()
        Me.cboTripActionA = New System.Windows.Forms.ComboBox()
        Me.lblSetpointB = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.textCal10000R = New System.Windows.Forms.TextBox()
        Me.textCal2000R = New System.Windows.Forms.TextBox()
        Me.textCal500R = New System.Windows.Forms.TextBox()
        Me.textCal50R = New System.Windows.Forms.TextBox()
        Me.ButtonCal10000R = New System.Windows.Forms.Button()
        Me.ButtonCal2000R = New System.Windows.Forms.Button()
        Me.ButtonCal500R = New System.Windows.Forms.Button()
        Me.ButtonCal50R = New System.Windows.Forms.Button()
        Me.ButtonCalResistance = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTempUnits.SuspendLayout()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.LowBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPointB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPointA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagNumber1.Location = New System.Drawing.Point(30, 417)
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
        Me.Panel1.Controls.Add(Me.Segments)
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.PanelTempUnits)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.cmdProcess)
        Me.Panel1.Controls.Add(Me.cmdRTD)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.cboRTD)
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
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 476)
        Me.Panel1.TabIndex = 182
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(139, 280)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(49, 22)
        Me.Segments.TabIndex = 248
        Me.Segments.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(126, 202)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(62, 22)
        Me.filter.TabIndex = 233
        '
        'PanelTempUnits
        '
        Me.PanelTempUnits.Controls.Add(Me.DegF)
        Me.PanelTempUnits.Controls.Add(Me.DegC)
        Me.PanelTempUnits.Location = New System.Drawing.Point(71, 388)
        Me.PanelTempUnits.Name = "PanelTempUnits"
        Me.PanelTempUnits.Size = New System.Drawing.Size(113, 25)
        Me.PanelTempUnits.TabIndex = 228
        '
        'DegF
        '
        Me.DegF.AutoSize = True
        Me.DegF.Location = New System.Drawing.Point(55, 3)
        Me.DegF.Name = "DegF"
        Me.DegF.Size = New System.Drawing.Size(40, 20)
        Me.DegF.TabIndex = 1
        Me.DegF.TabStop = True
        Me.DegF.Text = "°F"
        Me.DegF.UseVisualStyleBackColor = True
        '
        'DegC
        '
        Me.DegC.AutoSize = True
        Me.DegC.Location = New System.Drawing.Point(8, 3)
        Me.DegC.Name = "DegC"
        Me.DegC.Size = New System.Drawing.Size(41, 20)
        Me.DegC.TabIndex = 0
        Me.DegC.TabStop = True
        Me.DegC.Text = "°C"
        Me.DegC.UseVisualStyleBackColor = True
        '
        'LBLtITLE
        '
        Me.LBLtITLE.AutoSize = True
        Me.LBLtITLE.Location = New System.Drawing.Point(8, 80)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(16, 16)
        Me.LBLtITLE.TabIndex = 226
        Me.LBLtITLE.Text = "  "
        '
        'cmdProcess
        '
        Me.cmdProcess.Location = New System.Drawing.Point(92, 45)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(96, 27)
        Me.cmdProcess.TabIndex = 225
        Me.cmdProcess.Text = "OHMS/SW"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'cmdRTD
        '
        Me.cmdRTD.Location = New System.Drawing.Point(11, 45)
        Me.cmdRTD.Name = "cmdRTD"
        Me.cmdRTD.Size = New System.Drawing.Size(67, 27)
        Me.cmdRTD.TabIndex = 223
        Me.cmdRTD.Text = "RTD"
        Me.cmdRTD.UseVisualStyleBackColor = True
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(106, 109)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(9, 109)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(75, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboRTD
        '
        Me.cboRTD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTD.FormattingEnabled = True
        Me.cboRTD.Items.AddRange(New Object() {"PT100", "PT500", "PT1000", "NI100", "NI120", "NI1000", "CU53", "CU100", "CU1000", "Library"})
        Me.cboRTD.Location = New System.Drawing.Point(12, 164)
        Me.cboRTD.Name = "cboRTD"
        Me.cboRTD.Size = New System.Drawing.Size(176, 24)
        Me.cboRTD.TabIndex = 217
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        Me.DataGridChannel1.AllowUserToResizeColumns = False
        Me.DataGridChannel1.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS Reference Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridChannel1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridChannel1.Location = New System.Drawing.Point(194, 3)
        Me.DataGridChannel1.MultiSelect = False
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(201, 468)
        Me.DataGridChannel1.TabIndex = 206
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(75, 393)
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(109, 22)
        Me.txtIn1ProcessUnits.TabIndex = 215
        Me.txtIn1ProcessUnits.Text = "PV"
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(15, 393)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'lblsegments1
        '
        Me.lblsegments1.Location = New System.Drawing.Point(15, 282)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(69, 20)
        Me.lblsegments1.TabIndex = 208
        Me.lblsegments1.Text = "Segments"
        '
        'RadButtInSlide
        '
        Me.RadButtInSlide.AutoSize = True
        Me.RadButtInSlide.Location = New System.Drawing.Point(94, 243)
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
        Me.RadButtInKohms.Location = New System.Drawing.Point(18, 243)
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
        Me.Label16.Location = New System.Drawing.Point(89, 115)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Filter (S)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 397)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG "
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.TripBState)
        Me.Panel3.Controls.Add(Me.TripAState)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(765, 36)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(124, 475)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(3, 291)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(116, 119)
        Me.PanelMonitor.TabIndex = 157
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(13, 56)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(6, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(107, 20)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(88, 56)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(25, 25)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(88, 55)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(25, 25)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'TripBState
        '
        Me.TripBState.BackColor = System.Drawing.Color.Black
        Me.TripBState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TripBState.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripBState.ForeColor = System.Drawing.Color.SpringGreen
        Me.TripBState.Location = New System.Drawing.Point(57, 240)
        Me.TripBState.Name = "TripBState"
        Me.TripBState.Size = New System.Drawing.Size(60, 30)
        Me.TripBState.TabIndex = 152
        Me.TripBState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TripAState
        '
        Me.TripAState.BackColor = System.Drawing.Color.Black
        Me.TripAState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TripAState.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripAState.ForeColor = System.Drawing.Color.SpringGreen
        Me.TripAState.Location = New System.Drawing.Point(57, 180)
        Me.TripAState.Name = "TripAState"
        Me.TripAState.Size = New System.Drawing.Size(60, 30)
        Me.TripAState.TabIndex = 151
        Me.TripAState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 246)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Relay B"
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(3, 120)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(114, 30)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(3, 60)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(114, 30)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 186)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Relay A"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Help, Me.Warning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(896, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = """SYNC DEVICE"""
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to d" & _
    "evice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from de" & _
    "vice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file int" & _
    "o the editor."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved" & _
    " configuration."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF documen" & _
    "t which contains the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using This Software"
        '
        'Warning
        '
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = My.Resources.Resources.synchronization5_red_90
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 22)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of syn" & _
    "c."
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
        Me.Panel2.Controls.Add(Me.LowBandB)
        Me.Panel2.Controls.Add(Me.LowBandA)
        Me.Panel2.Controls.Add(Me.DeadBandB)
        Me.Panel2.Controls.Add(Me.HighBandB)
        Me.Panel2.Controls.Add(Me.DeadBandA)
        Me.Panel2.Controls.Add(Me.HighBandA)
        Me.Panel2.Controls.Add(Me.SetPointB)
        Me.Panel2.Controls.Add(Me.SetPointA)
        Me.Panel2.Controls.Add(Me.lblDeadBandB)
        Me.Panel2.Controls.Add(Me.lblDeadBandA)
        Me.Panel2.Controls.Add(Me.lblHighBandB)
        Me.Panel2.Controls.Add(Me.lblHighBandA)
        Me.Panel2.Controls.Add(Me.cboTripActionB)
        Me.Panel2.Controls.Add(Me.cboTripActionA)
        Me.Panel2.Controls.Add(Me.lblSetpointB)
        Me.Panel2.Controls.Add(Me.txtTagNumber1)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(424, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(335, 475)
        Me.Panel2.TabIndex = 192
        '
        'LowBandB
        '
        Me.LowBandB.DecimalPlaces = 2
        Me.LowBandB.Location = New System.Drawing.Point(116, 315)
        Me.LowBandB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowBandB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowBandB.Name = "LowBandB"
        Me.LowBandB.Size = New System.Drawing.Size(125, 23)
        Me.LowBandB.TabIndex = 252
        '
        'LowBandA
        '
        Me.LowBandA.DecimalPlaces = 2
        Me.LowBandA.Location = New System.Drawing.Point(116, 112)
        Me.LowBandA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowBandA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowBandA.Name = "LowBandA"
        Me.LowBandA.Size = New System.Drawing.Size(125, 23)
        Me.LowBandA.TabIndex = 251
        '
        'DeadBandB
        '
        Me.DeadBandB.DecimalPlaces = 2
        Me.DeadBandB.Location = New System.Drawing.Point(116, 362)
        Me.DeadBandB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DeadBandB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.DeadBandB.Name = "DeadBandB"
        Me.DeadBandB.Size = New System.Drawing.Size(125, 23)
        Me.DeadBandB.TabIndex = 250
        '
        'HighBandB
        '
        Me.HighBandB.DecimalPlaces = 2
        Me.HighBandB.Location = New System.Drawing.Point(116, 276)
        Me.HighBandB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighBandB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighBandB.Name = "HighBandB"
        Me.HighBandB.Size = New System.Drawing.Size(125, 23)
        Me.HighBandB.TabIndex = 249
        '
        'DeadBandA
        '
        Me.DeadBandA.DecimalPlaces = 2
        Me.DeadBandA.Location = New System.Drawing.Point(116, 162)
        Me.DeadBandA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DeadBandA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.DeadBandA.Name = "DeadBandA"
        Me.DeadBandA.Size = New System.Drawing.Size(125, 23)
        Me.DeadBandA.TabIndex = 248
        '
        'HighBandA
        '
        Me.HighBandA.DecimalPlaces = 2
        Me.HighBandA.Location = New System.Drawing.Point(116, 74)
        Me.HighBandA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighBandA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighBandA.Name = "HighBandA"
        Me.HighBandA.Size = New System.Drawing.Size(125, 23)
        Me.HighBandA.TabIndex = 247
        '
        'SetPointB
        '
        Me.SetPointB.DecimalPlaces = 2
        Me.SetPointB.Location = New System.Drawing.Point(116, 275)
        Me.SetPointB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SetPointB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.SetPointB.Name = "SetPointB"
        Me.SetPointB.Size = New System.Drawing.Size(125, 23)
        Me.SetPointB.TabIndex = 246
        Me.SetPointB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetPointA
        '
        Me.SetPointA.DecimalPlaces = 2
        Me.SetPointA.Location = New System.Drawing.Point(116, 73)
        Me.SetPointA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SetPointA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.SetPointA.Name = "SetPointA"
        Me.SetPointA.Size = New System.Drawing.Size(125, 23)
        Me.SetPointA.TabIndex = 245
        Me.SetPointA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDeadBandB
        '
        Me.lblDeadBandB.Location = New System.Drawing.Point(16, 364)
        Me.lblDeadBandB.Name = "lblDeadBandB"
        Me.lblDeadBandB.Size = New System.Drawing.Size(94, 20)
        Me.lblDeadBandB.TabIndex = 244
        Me.lblDeadBandB.Text = "Dead Band"
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Location = New System.Drawing.Point(16, 164)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(94, 20)
        Me.lblDeadBandA.TabIndex = 243
        Me.lblDeadBandA.Text = "Dead Band"
        '
        'lblHighBandB
        '
        Me.lblHighBandB.Location = New System.Drawing.Point(16, 317)
        Me.lblHighBandB.Name = "lblHighBandB"
        Me.lblHighBandB.Size = New System.Drawing.Size(94, 20)
        Me.lblHighBandB.TabIndex = 242
        Me.lblHighBandB.Text = "High Band"
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(16, 115)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(94, 20)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "High Band"
        '
        'cboTripActionB
        '
        Me.cboTripActionB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTripActionB.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripActionB.FormattingEnabled = True
        Me.cboTripActionB.Items.AddRange(New Object() {"HIGH            (I/P > Setpoint = TripOn)", "INV HIGH      (I/P > Setpoint = TripOff)", "LOW             (I/P < Setpoint = TripOn)", "INV LOW      (I/P < Setpoint = TripOff)", "DEVIATION  (I/P Inside Band = TripOn)", "DEVIATION  (I/P outside Band = TripOn)"})
        Me.cboTripActionB.Location = New System.Drawing.Point(19, 238)
        Me.cboTripActionB.Name = "cboTripActionB"
        Me.cboTripActionB.Size = New System.Drawing.Size(311, 24)
        Me.cboTripActionB.TabIndex = 240
        '
        'cboTripActionA
        '
        Me.cboTripActionA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTripActionA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripActionA.FormattingEnabled = True
        Me.cboTripActionA.Items.AddRange(New Object() {"HIGH            (I/P > Setpoint = RelayOn)", "INV HIGH      (I/P > Setpoint = RelayOff)", "LOW             (I/P < Setpoint = TripOn)", "INV LOW      (I/P < Setpoint = TripOff)", "DEVIATION  (I/P Inside Band = TripOn)", "DEVIATION  (I/P outside Band = TripOn)"})
        Me.cboTripActionA.Location = New System.Drawing.Point(19, 35)
        Me.cboTripActionA.Name = "cboTripActionA"
        Me.cboTripActionA.Size = New System.Drawing.Size(311, 24)
        Me.cboTripActionA.TabIndex = 239
        '
        'lblSetpointB
        '
        Me.lblSetpointB.Location = New System.Drawing.Point(16, 278)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointB.TabIndex = 237
        Me.lblSetpointB.Text = "Setpoint"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 215)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Relay 2"
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(16, 76)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "Setpoint"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "Relay 1"
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Location = New System.Drawing.Point(10, 518)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(879, 122)
        Me.PanelCal.TabIndex = 193
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(755, 70)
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
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(648, 69)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(97, 43)
        Me.ButtonFactoryReset.TabIndex = 235
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(540, 68)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(98, 44)
        Me.cmdReadCal.TabIndex = 234
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.textCal10000R)
        Me.Panel7.Controls.Add(Me.textCal2000R)
        Me.Panel7.Controls.Add(Me.textCal500R)
        Me.Panel7.Controls.Add(Me.textCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCal10000R)
        Me.Panel7.Controls.Add(Me.ButtonCal2000R)
        Me.Panel7.Controls.Add(Me.ButtonCal500R)
        Me.Panel7.Controls.Add(Me.ButtonCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCalResistance)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(522, 112)
        Me.Panel7.TabIndex = 233
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'textCal10000R
        '
        Me.textCal10000R.BackColor = System.Drawing.Color.White
        Me.textCal10000R.Location = New System.Drawing.Point(410, 76)
        Me.textCal10000R.Name = "textCal10000R"
        Me.textCal10000R.ReadOnly = True
        Me.textCal10000R.Size = New System.Drawing.Size(71, 20)
        Me.textCal10000R.TabIndex = 119
        '
        'textCal2000R
        '
        Me.textCal2000R.BackColor = System.Drawing.Color.White
        Me.textCal2000R.Location = New System.Drawing.Point(410, 54)
        Me.textCal2000R.Name = "textCal2000R"
        Me.textCal2000R.ReadOnly = True
        Me.textCal2000R.Size = New System.Drawing.Size(71, 20)
        Me.textCal2000R.TabIndex = 118
        '
        'textCal500R
        '
        Me.textCal500R.BackColor = System.Drawing.Color.White
        Me.textCal500R.Location = New System.Drawing.Point(410, 30)
        Me.textCal500R.Name = "textCal500R"
        Me.textCal500R.ReadOnly = True
        Me.textCal500R.Size = New System.Drawing.Size(71, 20)
        Me.textCal500R.TabIndex = 117
        '
        'textCal50R
        '
        Me.textCal50R.BackColor = System.Drawing.Color.White
        Me.textCal50R.Location = New System.Drawing.Point(410, 7)
        Me.textCal50R.Name = "textCal50R"
        Me.textCal50R.ReadOnly = True
        Me.textCal50R.Size = New System.Drawing.Size(71, 20)
        Me.textCal50R.TabIndex = 116
        '
        'ButtonCal10000R
        '
        Me.ButtonCal10000R.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonCal10000R.Location = New System.Drawing.Point(331, 73)
        Me.ButtonCal10000R.Name = "ButtonCal10000R"
        Me.ButtonCal10000R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal10000R.TabIndex = 115
        Me.ButtonCal10000R.Text = "10000R"
        Me.ButtonCal10000R.UseVisualStyleBackColor = False
        '
        'ButtonCal2000R
        '
        Me.ButtonCal2000R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonCal2000R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal2000R.Location = New System.Drawing.Point(331, 50)
        Me.ButtonCal2000R.Name = "ButtonCal2000R"
        Me.ButtonCal2000R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal2000R.TabIndex = 114
        Me.ButtonCal2000R.Text = "2000R"
        Me.ButtonCal2000R.UseVisualStyleBackColor = False
        '
        'ButtonCal500R
        '
        Me.ButtonCal500R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal500R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal500R.Location = New System.Drawing.Point(331, 29)
        Me.ButtonCal500R.Name = "ButtonCal500R"
        Me.ButtonCal500R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal500R.TabIndex = 113
        Me.ButtonCal500R.Text = "500R"
        Me.ButtonCal500R.UseVisualStyleBackColor = False
        '
        'ButtonCal50R
        '
        Me.ButtonCal50R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal50R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50R.Location = New System.Drawing.Point(331, 7)
        Me.ButtonCal50R.Name = "ButtonCal50R"
        Me.ButtonCal50R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal50R.TabIndex = 112
        Me.ButtonCal50R.Text = "50R"
        Me.ButtonCal50R.UseVisualStyleBackColor = False
        '
        'ButtonCalResistance
        '
        Me.ButtonCalResistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalResistance.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalResistance.Location = New System.Drawing.Point(217, 27)
        Me.ButtonCalResistance.Name = "ButtonCalResistance"
        Me.ButtonCalResistance.Size = New System.Drawing.Size(89, 43)
        Me.ButtonCalResistance.TabIndex = 110
        Me.ButtonCalResistance.Text = "CAL RESISTANCE"
        Me.ButtonCalResistance.UseVisualStyleBackColor = False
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
        'VALNOTRA1633
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(896, 648)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1633"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1633 - DIN RAIL MOUNTED RESITANCE Relay AMP"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTempUnits.ResumeLayout(False)
        Me.PanelTempUnits.PerformLayout()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.LowBandB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBandA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBandB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBandB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBandA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBandA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetPointB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetPointA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
