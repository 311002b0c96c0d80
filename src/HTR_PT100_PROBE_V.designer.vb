<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTR_PT100_PROBE_V
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTR_PT100_PROBE_V))
        Me.DataSet1 = New System.Data.DataSet
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.filter = New System.Windows.Forms.NumericUpDown
        Me.LabelOffset = New System.Windows.Forms.Label
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown
        Me.PanelTempUnits = New System.Windows.Forms.Panel
        Me.DegF = New System.Windows.Forms.RadioButton
        Me.DegC = New System.Windows.Forms.RadioButton
        Me.LBLtITLE = New System.Windows.Forms.Label
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PanelMonitor = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.ScanRate = New System.Windows.Forms.NumericUpDown
        Me.ButtonScreen = New System.Windows.Forms.Button
        Me.ButtonHalt = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblMonitor = New System.Windows.Forms.Label
        Me.lblCh1PerOut = New System.Windows.Forms.Label
        Me.lblCh1Proces = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblOut1Signal = New System.Windows.Forms.Label
        Me.lblIn1Signal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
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
        Me.Warning = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.labelLiveCal = New System.Windows.Forms.Label
        Me.cmdCal20mA = New System.Windows.Forms.Button
        Me.cmdCal4mA = New System.Windows.Forms.Button
        Me.Labelerrorout = New System.Windows.Forms.Label
        Me.ErrorOutSignal = New System.Windows.Forms.NumericUpDown
        Me.UpDownOutHigh = New System.Windows.Forms.NumericUpDown
        Me.UpDownOutLow = New System.Windows.Forms.NumericUpDown
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.UpDownOut1High = New System.Windows.Forms.NumericUpDown
        Me.upDownOut1Low = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTempUnits.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtTagNumber1.Location = New System.Drawing.Point(19, 392)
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
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.LabelOffset)
        Me.Panel1.Controls.Add(Me.SensorOffset)
        Me.Panel1.Controls.Add(Me.PanelTempUnits)
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 471)
        Me.Panel1.TabIndex = 182
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(155, 159)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(62, 22)
        Me.filter.TabIndex = 234
        '
        'LabelOffset
        '
        Me.LabelOffset.Location = New System.Drawing.Point(15, 126)
        Me.LabelOffset.Name = "LabelOffset"
        Me.LabelOffset.Size = New System.Drawing.Size(107, 20)
        Me.LabelOffset.TabIndex = 229
        Me.LabelOffset.Text = "Sensor Offset"
        '
        'SensorOffset
        '
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Location = New System.Drawing.Point(135, 126)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(82, 22)
        Me.SensorOffset.TabIndex = 228
        '
        'PanelTempUnits
        '
        Me.PanelTempUnits.Controls.Add(Me.DegF)
        Me.PanelTempUnits.Controls.Add(Me.DegC)
        Me.PanelTempUnits.Location = New System.Drawing.Point(71, 213)
        Me.PanelTempUnits.Name = "PanelTempUnits"
        Me.PanelTempUnits.Size = New System.Drawing.Size(123, 25)
        Me.PanelTempUnits.TabIndex = 227
        '
        'DegF
        '
        Me.DegF.AutoSize = True
        Me.DegF.Location = New System.Drawing.Point(67, 2)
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
        Me.DegC.Location = New System.Drawing.Point(15, 2)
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
        Me.LBLtITLE.Location = New System.Drawing.Point(15, 54)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(16, 16)
        Me.LBLtITLE.TabIndex = 226
        Me.LBLtITLE.Text = "  "
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(136, 80)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(18, 80)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(85, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(15, 218)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 20)
        Me.Label35.TabIndex = 214
        Me.Label35.Text = "Units"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(109, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Filter (S)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 16)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT PT100 SENSOR"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 356)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "TAG NUMBER"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.lblMonitor)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(755, 30)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(131, 470)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(2, 345)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(124, 120)
        Me.PanelMonitor.TabIndex = 161
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 34)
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
        Me.ScanRate.Location = New System.Drawing.Point(18, 56)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(93, 53)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(93, 54)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 221)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "O/P Signal"
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(5, 317)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(108, 25)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'lblCh1PerOut
        '
        Me.lblCh1PerOut.BackColor = System.Drawing.Color.Black
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1PerOut.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1PerOut.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1PerOut.Location = New System.Drawing.Point(8, 180)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(110, 25)
        Me.lblCh1PerOut.TabIndex = 150
        Me.lblCh1PerOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.BackColor = System.Drawing.Color.Black
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCh1Proces.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1Proces.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblCh1Proces.Location = New System.Drawing.Point(8, 120)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(110, 25)
        Me.lblCh1Proces.TabIndex = 149
        Me.lblCh1Proces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.BackColor = System.Drawing.Color.Black
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblOut1Signal.Location = New System.Drawing.Point(8, 240)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(110, 25)
        Me.lblOut1Signal.TabIndex = 147
        Me.lblOut1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.BackColor = System.Drawing.Color.Black
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIn1Signal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1Signal.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblIn1Signal.Location = New System.Drawing.Point(8, 60)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(110, 25)
        Me.lblIn1Signal.TabIndex = 146
        Me.lblIn1Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 164)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "% Output"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 44)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.ToolStripButtonHelp})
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to dev" & _
            "ice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from dev" & _
            "ice."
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configuration" & _
            " to a file."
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process da" & _
            "ta from device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configu" & _
            "ration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily save" & _
            "d configuration."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at" & _
            " an adjustable rate."
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.White
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(0, 22)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync" & _
            "."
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
        Me.ToolStripButtonHelp.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which conta" & _
            "ins the instructions."
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.labelLiveCal)
        Me.Panel2.Controls.Add(Me.cmdCal20mA)
        Me.Panel2.Controls.Add(Me.cmdCal4mA)
        Me.Panel2.Controls.Add(Me.Labelerrorout)
        Me.Panel2.Controls.Add(Me.ErrorOutSignal)
        Me.Panel2.Controls.Add(Me.UpDownOutHigh)
        Me.Panel2.Controls.Add(Me.UpDownOutLow)
        Me.Panel2.Controls.Add(Me.lblOut1ProcessUnits)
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
        Me.Panel2.Location = New System.Drawing.Point(456, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(293, 471)
        Me.Panel2.TabIndex = 192
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(23, 129)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(131, 20)
        Me.labelLiveCal.TabIndex = 243
        Me.labelLiveCal.Text = "Active Range"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.Location = New System.Drawing.Point(165, 152)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal20mA.TabIndex = 242
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = True
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.Location = New System.Drawing.Point(26, 152)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(73, 24)
        Me.cmdCal4mA.TabIndex = 241
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = True
        '
        'Labelerrorout
        '
        Me.Labelerrorout.Location = New System.Drawing.Point(23, 306)
        Me.Labelerrorout.Name = "Labelerrorout"
        Me.Labelerrorout.Size = New System.Drawing.Size(102, 20)
        Me.Labelerrorout.TabIndex = 240
        Me.Labelerrorout.Text = "Error Signal"
        '
        'ErrorOutSignal
        '
        Me.ErrorOutSignal.BackColor = System.Drawing.Color.White
        Me.ErrorOutSignal.DecimalPlaces = 3
        Me.ErrorOutSignal.Location = New System.Drawing.Point(165, 304)
        Me.ErrorOutSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ErrorOutSignal.Maximum = New Decimal(New Integer() {105, 0, 0, 65536})
        Me.ErrorOutSignal.Name = "ErrorOutSignal"
        Me.ErrorOutSignal.Size = New System.Drawing.Size(85, 23)
        Me.ErrorOutSignal.TabIndex = 239
        Me.ErrorOutSignal.Value = New Decimal(New Integer() {101, 0, 0, 65536})
        '
        'UpDownOutHigh
        '
        Me.UpDownOutHigh.DecimalPlaces = 2
        Me.UpDownOutHigh.Location = New System.Drawing.Point(165, 84)
        Me.UpDownOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutHigh.Name = "UpDownOutHigh"
        Me.UpDownOutHigh.Size = New System.Drawing.Size(100, 23)
        Me.UpDownOutHigh.TabIndex = 238
        '
        'UpDownOutLow
        '
        Me.UpDownOutLow.DecimalPlaces = 2
        Me.UpDownOutLow.Location = New System.Drawing.Point(26, 84)
        Me.UpDownOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDownOutLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.UpDownOutLow.Name = "UpDownOutLow"
        Me.UpDownOutLow.Size = New System.Drawing.Size(100, 23)
        Me.UpDownOutLow.TabIndex = 237
        '
        'lblOut1ProcessUnits
        '
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(97, 50)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(70, 16)
        Me.lblOut1ProcessUnits.TabIndex = 236
        Me.lblOut1ProcessUnits.Text = "%"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(132, 89)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "To"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 213)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(173, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL (V)"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(23, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 20)
        Me.Label37.TabIndex = 230
        Me.Label37.Text = "Range"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(125, 259)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "to"
        '
        'UpDownOut1High
        '
        Me.UpDownOut1High.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.UpDownOut1High.DecimalPlaces = 3
        Me.UpDownOut1High.Location = New System.Drawing.Point(166, 256)
        Me.UpDownOut1High.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UpDownOut1High.Maximum = New Decimal(New Integer() {101, 0, 0, 65536})
        Me.UpDownOut1High.Name = "UpDownOut1High"
        Me.UpDownOut1High.Size = New System.Drawing.Size(85, 23)
        Me.UpDownOut1High.TabIndex = 226
        '
        'upDownOut1Low
        '
        Me.upDownOut1Low.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.upDownOut1Low.DecimalPlaces = 3
        Me.upDownOut1Low.Location = New System.Drawing.Point(26, 256)
        Me.upDownOut1Low.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.upDownOut1Low.Maximum = New Decimal(New Integer() {101, 0, 0, 65536})
        Me.upDownOut1Low.Name = "upDownOut1Low"
        Me.upDownOut1Low.Size = New System.Drawing.Size(86, 23)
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
        'HTR_PT100_PROBE_V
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
        Me.Name = "HTR_PT100_PROBE_V"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PT100 PROBE VOLTAGE OUTPUT"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTempUnits.ResumeLayout(False)
        Me.PanelTempUnits.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ErrorOutSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOut1High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownOut1Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblOut1Signal As System.Windows.Forms.Label
    Friend WithEvents lblIn1Signal As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblCh1PerOut As System.Windows.Forms.Label
    Friend WithEvents lblCh1Proces As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblOut1ProcessUnits As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents UpDownOut1High As System.Windows.Forms.NumericUpDown
    Friend WithEvents upDownOut1Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents LBLtITLE As System.Windows.Forms.Label
    Friend WithEvents UpDownOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelTempUnits As System.Windows.Forms.Panel
    Friend WithEvents DegF As System.Windows.Forms.RadioButton
    Friend WithEvents DegC As System.Windows.Forms.RadioButton
    Friend WithEvents Labelerrorout As System.Windows.Forms.Label
    Friend WithEvents ErrorOutSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelLiveCal As System.Windows.Forms.Label
    Friend WithEvents cmdCal20mA As System.Windows.Forms.Button
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents LabelOffset As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButtonHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
End Class
