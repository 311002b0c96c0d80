Partial Class VALNOTRA1636
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1636))
        Me.DataSet1 = New System.Data.DataSet
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MathsNote = New System.Windows.Forms.Label
        Me.filter = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxUserLin = New System.Windows.Forms.CheckBox
        Me.cboMaths1 = New System.Windows.Forms.ComboBox
        Me.Segments = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtIn1ProcessHigh = New System.Windows.Forms.TextBox
        Me.txtIn1ProcessLow = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LBLtITLE = New System.Windows.Forms.Label
        Me.lblInputUnits = New System.Windows.Forms.Label
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblsegments1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblelecvalue = New System.Windows.Forms.Label
        Me.PanelMonitor = New System.Windows.Forms.Panel
        Me.ScanRate = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblMonitor = New System.Windows.Forms.Label
        Me.ButtonScreen = New System.Windows.Forms.Button
        Me.ButtonHalt = New System.Windows.Forms.Button
        Me.TripBState = New System.Windows.Forms.Label
        Me.TripAState = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblProcess = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblInSignal = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Calibration = New System.Windows.Forms.ToolStripButton
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LowBandB = New System.Windows.Forms.NumericUpDown
        Me.LowBandA = New System.Windows.Forms.NumericUpDown
        Me.DeadBandB = New System.Windows.Forms.NumericUpDown
        Me.HighBandB = New System.Windows.Forms.NumericUpDown
        Me.DeadBandA = New System.Windows.Forms.NumericUpDown
        Me.HighBandA = New System.Windows.Forms.NumericUpDown
        Me.SetPointB = New System.Windows.Forms.NumericUpDown
        Me.SetPointA = New System.Windows.Forms.NumericUpDown
        Me.lblDeadBandB = New System.Windows.Forms.Label
        Me.lblDeadBandA = New System.Windows.Forms.Label
        Me.lblHighBandB = New System.Windows.Forms.Label
        Me.lblHighBandA = New System.Windows.Forms.Label
        Me.cboTripActionB = New System.Windows.Forms.ComboBox
        Me.cboTripActionA = New System.Windows.Forms.ComboBox
        Me.lblOut1ProcessUnits_2 = New System.Windows.Forms.Label
        Me.lblSetpointB = New System.Windows.Forms.Label
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblSetpointA = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PanelCal = New System.Windows.Forms.Panel
        Me.ExitCal = New System.Windows.Forms.Button
        Me.cmdReadCal = New System.Windows.Forms.Button
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.textCal20mA = New System.Windows.Forms.TextBox
        Me.textCal4mA = New System.Windows.Forms.TextBox
        Me.ButtonCal20mA = New System.Windows.Forms.Button
        Me.ButtonCal4mA = New System.Windows.Forms.Button
        Me.ButtonCal = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtTagNumber1.Location = New System.Drawing.Point(4, 417)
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
        Me.Panel1.Controls.Add(Me.MathsNote)
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.CheckBoxUserLin)
        Me.Panel1.Controls.Add(Me.cboMaths1)
        Me.Panel1.Controls.Add(Me.Segments)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessHigh)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessLow)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.lblInputUnits)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.DataGridChannel1)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessUnits)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.lblsegments1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 477)
        Me.Panel1.TabIndex = 182
        '
        'MathsNote
        '
        Me.MathsNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MathsNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MathsNote.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MathsNote.Location = New System.Drawing.Point(232, 224)
        Me.MathsNote.Name = "MathsNote"
        Me.MathsNote.Size = New System.Drawing.Size(148, 224)
        Me.MathsNote.TabIndex = 252
        Me.MathsNote.Text = resources.GetString("MathsNote.Text")
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(136, 256)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(62, 22)
        Me.filter.TabIndex = 251
        '
        'CheckBoxUserLin
        '
        Me.CheckBoxUserLin.AutoSize = True
        Me.CheckBoxUserLin.Location = New System.Drawing.Point(14, 188)
        Me.CheckBoxUserLin.Name = "CheckBoxUserLin"
        Me.CheckBoxUserLin.Size = New System.Drawing.Size(80, 20)
        Me.CheckBoxUserLin.TabIndex = 250
        Me.CheckBoxUserLin.Text = "UserLin"
        Me.CheckBoxUserLin.UseVisualStyleBackColor = True
        '
        'cboMaths1
        '
        Me.cboMaths1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaths1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMaths1.FormattingEnabled = True
        Me.cboMaths1.Items.AddRange(New Object() {"Linear", "^(1/2) ", "^(1/3)", "^(3/2)", "^(5/2)", "^(2)", "^(3)"})
        Me.cboMaths1.Location = New System.Drawing.Point(115, 145)
        Me.cboMaths1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboMaths1.Name = "cboMaths1"
        Me.cboMaths1.Size = New System.Drawing.Size(83, 23)
        Me.cboMaths1.TabIndex = 249
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(149, 213)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(49, 22)
        Me.Segments.TabIndex = 248
        Me.Segments.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(89, 322)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 16)
        Me.Label33.TabIndex = 233
        Me.Label33.Text = "to"
        '
        'txtIn1ProcessHigh
        '
        Me.txtIn1ProcessHigh.Location = New System.Drawing.Point(107, 341)
        Me.txtIn1ProcessHigh.Name = "txtIn1ProcessHigh"
        Me.txtIn1ProcessHigh.Size = New System.Drawing.Size(91, 22)
        Me.txtIn1ProcessHigh.TabIndex = 232
        Me.txtIn1ProcessHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIn1ProcessLow
        '
        Me.txtIn1ProcessLow.Location = New System.Drawing.Point(10, 341)
        Me.txtIn1ProcessLow.Name = "txtIn1ProcessLow"
        Me.txtIn1ProcessLow.Size = New System.Drawing.Size(83, 22)
        Me.txtIn1ProcessLow.TabIndex = 231
        Me.txtIn1ProcessLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 305)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 17)
        Me.Label26.TabIndex = 230
        Me.Label26.Text = "PROCESS"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(11, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 20)
        Me.Label4.TabIndex = 228
        Me.Label4.Text = "Maths"
        '
        'LBLtITLE
        '
        Me.LBLtITLE.AutoSize = True
        Me.LBLtITLE.Location = New System.Drawing.Point(17, 43)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(16, 16)
        Me.LBLtITLE.TabIndex = 226
        Me.LBLtITLE.Text = "  "
        '
        'lblInputUnits
        '
        Me.lblInputUnits.AutoSize = True
        Me.lblInputUnits.Location = New System.Drawing.Point(160, 107)
        Me.lblInputUnits.Name = "lblInputUnits"
        Me.lblInputUnits.Size = New System.Drawing.Size(30, 16)
        Me.lblInputUnits.TabIndex = 221
        Me.lblInputUnits.Text = "mA"
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(116, 76)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(10, 76)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(75, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        Me.DataGridChannel1.AllowUserToResizeColumns = False
        Me.DataGridChannel1.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS Reference Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.NullValue = Nothing
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridChannel1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridChannel1.Location = New System.Drawing.Point(204, 3)
        Me.DataGridChannel1.MultiSelect = False
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(201, 469)
        Me.DataGridChannel1.TabIndex = 206
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.BackColor = System.Drawing.Color.White
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(126, 381)
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(72, 22)
        Me.txtIn1ProcessUnits.TabIndex = 215
        Me.txtIn1ProcessUnits.Text = "mA"
        Me.txtIn1ProcessUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(15, 381)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'lblsegments1
        '
        Me.lblsegments1.Location = New System.Drawing.Point(11, 215)
        Me.lblsegments1.Name = "lblsegments1"
        Me.lblsegments1.Size = New System.Drawing.Size(69, 20)
        Me.lblsegments1.TabIndex = 208
        Me.lblsegments1.Text = "Segments"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(89, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 258)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 20)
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
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.lblelecvalue)
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.TripBState)
        Me.Panel3.Controls.Add(Me.TripAState)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.lblProcess)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblInSignal)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(773, 29)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(115, 477)
        Me.Panel3.TabIndex = 185
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 16)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Maths Signal"
        '
        'lblelecvalue
        '
        Me.lblelecvalue.BackColor = System.Drawing.Color.Black
        Me.lblelecvalue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblelecvalue.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblelecvalue.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblelecvalue.Location = New System.Drawing.Point(6, 120)
        Me.lblelecvalue.Name = "lblelecvalue"
        Me.lblelecvalue.Size = New System.Drawing.Size(105, 30)
        Me.lblelecvalue.TabIndex = 159
        Me.lblelecvalue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.PanelMonitor.Location = New System.Drawing.Point(3, 336)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(107, 136)
        Me.PanelMonitor.TabIndex = 158
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(7, 67)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 21)
        Me.ScanRate.TabIndex = 157
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins)"
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(4, 5)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(103, 25)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(77, 65)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(25, 25)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(77, 64)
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
        Me.TripBState.Location = New System.Drawing.Point(6, 300)
        Me.TripBState.Name = "TripBState"
        Me.TripBState.Size = New System.Drawing.Size(60, 30)
        Me.TripBState.TabIndex = 156
        Me.TripBState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TripAState
        '
        Me.TripAState.BackColor = System.Drawing.Color.Black
        Me.TripAState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TripAState.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripAState.ForeColor = System.Drawing.Color.SpringGreen
        Me.TripAState.Location = New System.Drawing.Point(6, 240)
        Me.TripAState.Name = "TripAState"
        Me.TripAState.Size = New System.Drawing.Size(60, 30)
        Me.TripAState.TabIndex = 155
        Me.TripAState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "Relay B"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 224)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 16)
        Me.Label23.TabIndex = 153
        Me.Label23.Text = "Relay A"
        '
        'lblProcess
        '
        Me.lblProcess.BackColor = System.Drawing.Color.Black
        Me.lblProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProcess.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblProcess.Location = New System.Drawing.Point(6, 180)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(105, 30)
        Me.lblProcess.TabIndex = 149
        Me.lblProcess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'lblInSignal
        '
        Me.lblInSignal.BackColor = System.Drawing.Color.Black
        Me.lblInSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInSignal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblInSignal.Location = New System.Drawing.Point(6, 60)
        Me.lblInSignal.Name = "lblInSignal"
        Me.lblInSignal.Size = New System.Drawing.Size(105, 30)
        Me.lblInSignal.TabIndex = 146
        Me.lblInSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 38)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = " DATA"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.Calibration})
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome s" & _
            "creen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration" & _
            " to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curre" & _
            "nt configuration to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configu" & _
            "ration file into the editor."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporaril" & _
            "y save the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temp" & _
            "orarily saved configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an " & _
            "adjustable rate."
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
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is o" & _
            "ut of sync."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document wh" & _
            "ich contains the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using This Software"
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
        Me.Panel2.Controls.Add(Me.lblOut1ProcessUnits_2)
        Me.Panel2.Controls.Add(Me.lblSetpointB)
        Me.Panel2.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panel2.Controls.Add(Me.txtTagNumber1)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(431, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(335, 477)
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
        Me.HighBandB.Location = New System.Drawing.Point(116, 275)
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
        Me.HighBandA.Location = New System.Drawing.Point(116, 73)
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
        Me.cboTripActionB.Location = New System.Drawing.Point(4, 238)
        Me.cboTripActionB.Name = "cboTripActionB"
        Me.cboTripActionB.Size = New System.Drawing.Size(326, 24)
        Me.cboTripActionB.TabIndex = 240
        '
        'cboTripActionA
        '
        Me.cboTripActionA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTripActionA.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripActionA.FormattingEnabled = True
        Me.cboTripActionA.Items.AddRange(New Object() {"HIGH            (I/P > Setpoint = TripOn)", "INV HIGH      (I/P > Setpoint = TripOff)", "LOW             (I/P < Setpoint = TripOn)", "INV LOW      (I/P < Setpoint = TripOff)", "DEVIATION  (I/P Inside Band = TripOn)", "DEVIATION  (I/P outside Band = TripOn)"})
        Me.cboTripActionA.Location = New System.Drawing.Point(4, 35)
        Me.cboTripActionA.Name = "cboTripActionA"
        Me.cboTripActionA.Size = New System.Drawing.Size(326, 24)
        Me.cboTripActionA.TabIndex = 239
        '
        'lblOut1ProcessUnits_2
        '
        Me.lblOut1ProcessUnits_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits_2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits_2.Location = New System.Drawing.Point(260, 317)
        Me.lblOut1ProcessUnits_2.Name = "lblOut1ProcessUnits_2"
        Me.lblOut1ProcessUnits_2.Size = New System.Drawing.Size(70, 16)
        Me.lblOut1ProcessUnits_2.TabIndex = 238
        Me.lblOut1ProcessUnits_2.Text = "%"
        '
        'lblSetpointB
        '
        Me.lblSetpointB.Location = New System.Drawing.Point(16, 278)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointB.TabIndex = 237
        Me.lblSetpointB.Text = "Setpoint"
        '
        'lblOut1ProcessUnits
        '
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(260, 115)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(70, 16)
        Me.lblOut1ProcessUnits.TabIndex = 236
        Me.lblOut1ProcessUnits.Text = "%"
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
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Location = New System.Drawing.Point(3, 513)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(882, 108)
        Me.PanelCal.TabIndex = 193
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(760, 51)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 240
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(505, 53)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(111, 41)
        Me.cmdReadCal.TabIndex = 239
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(622, 51)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(112, 43)
        Me.ButtonFactoryReset.TabIndex = 238
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.textCal20mA)
        Me.Panel7.Controls.Add(Me.textCal4mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal4mA)
        Me.Panel7.Controls.Add(Me.ButtonCal)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(7, 11)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(481, 85)
        Me.Panel7.TabIndex = 237
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(157, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "INPUT CALIBRATION"
        '
        'textCal20mA
        '
        Me.textCal20mA.BackColor = System.Drawing.Color.White
        Me.textCal20mA.Location = New System.Drawing.Point(393, 51)
        Me.textCal20mA.Name = "textCal20mA"
        Me.textCal20mA.ReadOnly = True
        Me.textCal20mA.Size = New System.Drawing.Size(71, 20)
        Me.textCal20mA.TabIndex = 117
        '
        'textCal4mA
        '
        Me.textCal4mA.BackColor = System.Drawing.Color.White
        Me.textCal4mA.Location = New System.Drawing.Point(393, 17)
        Me.textCal4mA.Name = "textCal4mA"
        Me.textCal4mA.ReadOnly = True
        Me.textCal4mA.Size = New System.Drawing.Size(72, 20)
        Me.textCal4mA.TabIndex = 116
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(305, 52)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal20mA.TabIndex = 113
        Me.ButtonCal20mA.Text = "20mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA
        '
        Me.ButtonCal4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal4mA.Location = New System.Drawing.Point(305, 15)
        Me.ButtonCal4mA.Name = "ButtonCal4mA"
        Me.ButtonCal4mA.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal4mA.TabIndex = 112
        Me.ButtonCal4mA.Text = "4mA"
        Me.ButtonCal4mA.UseVisualStyleBackColor = False
        '
        'ButtonCal
        '
        Me.ButtonCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal.Location = New System.Drawing.Point(183, 13)
        Me.ButtonCal.Name = "ButtonCal"
        Me.ButtonCal.Size = New System.Drawing.Size(94, 59)
        Me.ButtonCal.TabIndex = 110
        Me.ButtonCal.Text = "CALIBRATION"
        Me.ButtonCal.UseVisualStyleBackColor = False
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
        'VALNOTRA1636
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 632)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1636"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1636 - DIN RAIL MOUNTED LOOP POWERED RELAY AMP"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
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
