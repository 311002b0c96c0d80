Partial Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1610))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboUnitsEdit = New System.Windows.Forms.ComboBox()
        Me.lblselectedunits = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTypeEdit = New System.Windows.Forms.ComboBox()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ElectricalSiganl = New System.Windows.Forms.Label()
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
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._20mA_Trim = New System.Windows.Forms.NumericUpDown()
        Me._4mA_Trim = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ErrorSignal = New System.Windows.Forms.ComboBox()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LowRange = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.cboUserTrim = New System.Windows.Forms.ComboBox()
        Me.lblerrorsignal = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtCal20mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal20mA = New System.Windows.Forms.Button()
        Me.txtCal0mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal0mA = New System.Windows.Forms.Button()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0mV = New System.Windows.Forms.TextBox()
        Me.txtCal50mV = New System.Windows.Forms.TextBox()
        Me.ButtonCal50mV = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCal300R = New System.Windows.Forms.TextBox()
        Me.txtCal50R = New System.Windows.Forms.TextBox()
        Me.ButtonCal300R = New System.Windows.Forms.Button()
        Me.ButtonCal100R = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.ButtonPreset_20mA = New System.Windows.Forms.Button()
        Me.ButtonPreset_4mA = New System.Windows.Forms.Button()
        Me.TxtCalOut20mA = New System.Windows.Forms.TextBox()
        Me.TxtCalOut4mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal_20mA = New System.Windows.Forms.Button()
        Me.ButtonCal_4mA = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me._20mA_Trim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._4mA_Trim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblUnits1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cboUnitsEdit)
        Me.Panel1.Controls.Add(Me.lblselectedunits)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboTypeEdit)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 339)
        Me.Panel1.TabIndex = 182
        '
        'lblUnits1
        '
        Me.lblUnits1.AutoSize = True
        Me.lblUnits1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUnits1.Location = New System.Drawing.Point(348, 227)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(23, 16)
        Me.lblUnits1.TabIndex = 226
        Me.lblUnits1.Text = "°C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 193)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Full Working Range"
        '
        'cboUnitsEdit
        '
        Me.cboUnitsEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitsEdit.FormattingEnabled = True
        Me.cboUnitsEdit.Items.AddRange(New Object() {"° C", "° F", ".", "."})
        Me.cboUnitsEdit.Location = New System.Drawing.Point(255, 124)
        Me.cboUnitsEdit.Name = "cboUnitsEdit"
        Me.cboUnitsEdit.Size = New System.Drawing.Size(125, 24)
        Me.cboUnitsEdit.TabIndex = 224
        '
        'lblselectedunits
        '
        Me.lblselectedunits.AutoSize = True
        Me.lblselectedunits.Location = New System.Drawing.Point(30, 127)
        Me.lblselectedunits.Name = "lblselectedunits"
        Me.lblselectedunits.Size = New System.Drawing.Size(91, 16)
        Me.lblselectedunits.TabIndex = 223
        Me.lblselectedunits.Text = "Select Units"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 16)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Select Input Type"
        '
        'cboTypeEdit
        '
        Me.cboTypeEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeEdit.FormattingEnabled = True
        Me.cboTypeEdit.Items.AddRange(New Object() {"Thermocouple  K", "Thermocouple   J", "Thermocouple   E", "Thermocouple   N", "Thermocouple   T", "Thermocouple   R", "Thermocouple   S", "mV", "RTD PT100", "mA"})
        Me.cboTypeEdit.Location = New System.Drawing.Point(175, 66)
        Me.cboTypeEdit.Name = "cboTypeEdit"
        Me.cboTypeEdit.Size = New System.Drawing.Size(206, 24)
        Me.cboTypeEdit.TabIndex = 221
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(240, 224)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(93, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(70, 227)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(89, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(192, 230)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSiganl)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(750, 36)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(138, 338)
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
        Me.PanelMonitor.Location = New System.Drawing.Point(8, 203)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(120, 123)
        Me.PanelMonitor.TabIndex = 157
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(7, 62)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 21)
        Me.ScanRate.TabIndex = 154
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(3, 9)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(109, 29)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(82, 61)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(27, 27)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.Text = "S"
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(82, 60)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(27, 27)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "mA Output"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.SpringGreen
        Me.mAOUT.Location = New System.Drawing.Point(8, 170)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(120, 30)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.SpringGreen
        Me.ProcessData.Location = New System.Drawing.Point(8, 110)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(120, 30)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'ElectricalSiganl
        '
        Me.ElectricalSiganl.BackColor = System.Drawing.Color.Black
        Me.ElectricalSiganl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSiganl.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSiganl.ForeColor = System.Drawing.Color.SpringGreen
        Me.ElectricalSiganl.Location = New System.Drawing.Point(8, 50)
        Me.ElectricalSiganl.Name = "ElectricalSiganl"
        Me.ElectricalSiganl.Size = New System.Drawing.Size(120, 30)
        Me.ElectricalSiganl.TabIndex = 146
        Me.ElectricalSiganl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 14)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.Calibration})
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen."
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to de" & _
            "vice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration" & _
            " from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configu" & _
            "ration to a file."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file in" & _
            "to the editor."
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
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process data at an adju" & _
            "stable rate."
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.Color.Red
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync."
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.ForeColor = System.Drawing.Color.Black
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 22)
        Me.Help.Text = "? HELP"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains th" & _
            "e instructions."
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
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me._20mA_Trim)
        Me.Panel2.Controls.Add(Me._4mA_Trim)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ErrorSignal)
        Me.Panel2.Controls.Add(Me.lblUnits2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.HighRange)
        Me.Panel2.Controls.Add(Me.LowRange)
        Me.Panel2.Controls.Add(Me.lblHighBandA)
        Me.Panel2.Controls.Add(Me.cboUserTrim)
        Me.Panel2.Controls.Add(Me.lblerrorsignal)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(424, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 338)
        Me.Panel2.TabIndex = 192
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(38, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 20)
        Me.Label5.TabIndex = 262
        Me.Label5.Text = "Trim @ 20.0 mA"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(38, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 20)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "Trim @ 4.0 mA"
        '
        '_20mA_Trim
        '
        Me._20mA_Trim.DecimalPlaces = 3
        Me._20mA_Trim.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me._20mA_Trim.Location = New System.Drawing.Point(209, 226)
        Me._20mA_Trim.Maximum = New Decimal(New Integer() {8, 0, 0, 65536})
        Me._20mA_Trim.Minimum = New Decimal(New Integer() {8, 0, 0, -2147418112})
        Me._20mA_Trim.Name = "_20mA_Trim"
        Me._20mA_Trim.Size = New System.Drawing.Size(87, 23)
        Me._20mA_Trim.TabIndex = 260
        '
        '_4mA_Trim
        '
        Me._4mA_Trim.DecimalPlaces = 3
        Me._4mA_Trim.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me._4mA_Trim.Location = New System.Drawing.Point(209, 190)
        Me._4mA_Trim.Maximum = New Decimal(New Integer() {8, 0, 0, 65536})
        Me._4mA_Trim.Minimum = New Decimal(New Integer() {8, 0, 0, -2147418112})
        Me._4mA_Trim.Name = "_4mA_Trim"
        Me._4mA_Trim.Size = New System.Drawing.Size(87, 23)
        Me._4mA_Trim.TabIndex = 259
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 20)
        Me.Label9.TabIndex = 258
        Me.Label9.Text = "OUTPUT TWO WIRE (4 to 20) mA"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(38, 273)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 257
        Me.Label6.Text = "Buttons"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorSignal
        '
        Me.ErrorSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorSignal.FormattingEnabled = True
        Me.ErrorSignal.Items.AddRange(New Object() {"DOWN SCALE", "UP SCALE"})
        Me.ErrorSignal.Location = New System.Drawing.Point(157, 126)
        Me.ErrorSignal.Name = "ErrorSignal"
        Me.ErrorSignal.Size = New System.Drawing.Size(139, 24)
        Me.ErrorSignal.TabIndex = 256
        '
        'lblUnits2
        '
        Me.lblUnits2.AutoSize = True
        Me.lblUnits2.Location = New System.Drawing.Point(-318, 898)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(26, 16)
        Me.lblUnits2.TabIndex = 255
        Me.lblUnits2.Text = "°C"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(26, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 20)
        Me.Label7.TabIndex = 254
        Me.Label7.Text = "USER TRIM"
        '
        'HighRange
        '
        Me.HighRange.DecimalPlaces = 2
        Me.HighRange.Location = New System.Drawing.Point(41, 89)
        Me.HighRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighRange.Name = "HighRange"
        Me.HighRange.Size = New System.Drawing.Size(125, 23)
        Me.HighRange.TabIndex = 251
        Me.HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRange.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'LowRange
        '
        Me.LowRange.DecimalPlaces = 2
        Me.LowRange.Location = New System.Drawing.Point(41, 48)
        Me.LowRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowRange.Name = "LowRange"
        Me.LowRange.Size = New System.Drawing.Size(125, 23)
        Me.LowRange.TabIndex = 245
        Me.LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(185, 89)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(111, 20)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "= 20 mA Out"
        '
        'cboUserTrim
        '
        Me.cboUserTrim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserTrim.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUserTrim.FormattingEnabled = True
        Me.cboUserTrim.Items.AddRange(New Object() {"USER TRIM ON", "USER TRIM OFF"})
        Me.cboUserTrim.Location = New System.Drawing.Point(157, 272)
        Me.cboUserTrim.Name = "cboUserTrim"
        Me.cboUserTrim.Size = New System.Drawing.Size(139, 24)
        Me.cboUserTrim.TabIndex = 240
        '
        'lblerrorsignal
        '
        Me.lblerrorsignal.Location = New System.Drawing.Point(35, 126)
        Me.lblerrorsignal.Name = "lblerrorsignal"
        Me.lblerrorsignal.Size = New System.Drawing.Size(116, 20)
        Me.lblerrorsignal.TabIndex = 237
        Me.lblerrorsignal.Text = "Burnout"
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(185, 50)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(111, 20)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "= 4 mA Out"
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(10, 381)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(878, 162)
        Me.PanelCal.TabIndex = 193
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(756, 108)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 242
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Controls.Add(Me.txtCal0mA)
        Me.Panel7.Controls.Add(Me.ButtonCal0mA)
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal50mV)
        Me.Panel7.Controls.Add(Me.ButtonCal50mV)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txtCal300R)
        Me.Panel7.Controls.Add(Me.txtCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCal300R)
        Me.Panel7.Controls.Add(Me.ButtonCal100R)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(332, 151)
        Me.Panel7.TabIndex = 241
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(245, 35)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal20mA.TabIndex = 128
        Me.txtCal20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(175, 35)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal20mA.TabIndex = 127
        Me.ButtonCal20mA.Text = "20 mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'txtCal0mA
        '
        Me.txtCal0mA.BackColor = System.Drawing.Color.White
        Me.txtCal0mA.Location = New System.Drawing.Point(245, 7)
        Me.txtCal0mA.Name = "txtCal0mA"
        Me.txtCal0mA.ReadOnly = True
        Me.txtCal0mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mA.TabIndex = 126
        Me.txtCal0mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal0mA
        '
        Me.ButtonCal0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal0mA.Location = New System.Drawing.Point(175, 7)
        Me.ButtonCal0mA.Name = "ButtonCal0mA"
        Me.ButtonCal0mA.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal0mA.TabIndex = 125
        Me.ButtonCal0mA.Text = "0 mA"
        Me.ButtonCal0mA.UseVisualStyleBackColor = False
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal0mV.Location = New System.Drawing.Point(6, 72)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0mV
        '
        Me.txtCal0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0mV.Location = New System.Drawing.Point(85, 72)
        Me.txtCal0mV.Name = "txtCal0mV"
        Me.txtCal0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mV.TabIndex = 123
        Me.txtCal0mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal50mV
        '
        Me.txtCal50mV.BackColor = System.Drawing.Color.White
        Me.txtCal50mV.Location = New System.Drawing.Point(85, 102)
        Me.txtCal50mV.Name = "txtCal50mV"
        Me.txtCal50mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal50mV.TabIndex = 122
        Me.txtCal50mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal50mV
        '
        Me.ButtonCal50mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mV.Location = New System.Drawing.Point(6, 101)
        Me.ButtonCal50mV.Name = "ButtonCal50mV"
        Me.ButtonCal50mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal50mV.TabIndex = 121
        Me.ButtonCal50mV.Text = "50mV"
        Me.ButtonCal50mV.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(155, 129)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'txtCal300R
        '
        Me.txtCal300R.BackColor = System.Drawing.Color.White
        Me.txtCal300R.Location = New System.Drawing.Point(85, 34)
        Me.txtCal300R.Name = "txtCal300R"
        Me.txtCal300R.ReadOnly = True
        Me.txtCal300R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal300R.TabIndex = 117
        Me.txtCal300R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal50R
        '
        Me.txtCal50R.BackColor = System.Drawing.Color.White
        Me.txtCal50R.Location = New System.Drawing.Point(85, 7)
        Me.txtCal50R.Name = "txtCal50R"
        Me.txtCal50R.ReadOnly = True
        Me.txtCal50R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal50R.TabIndex = 116
        Me.txtCal50R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal300R
        '
        Me.ButtonCal300R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal300R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal300R.Location = New System.Drawing.Point(6, 34)
        Me.ButtonCal300R.Name = "ButtonCal300R"
        Me.ButtonCal300R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal300R.TabIndex = 113
        Me.ButtonCal300R.Text = "300R"
        Me.ButtonCal300R.UseVisualStyleBackColor = False
        '
        'ButtonCal100R
        '
        Me.ButtonCal100R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal100R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal100R.Location = New System.Drawing.Point(6, 7)
        Me.ButtonCal100R.Name = "ButtonCal100R"
        Me.ButtonCal100R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal100R.TabIndex = 112
        Me.ButtonCal100R.Text = "100R"
        Me.ButtonCal100R.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(755, 56)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset_20mA)
        Me.Panel9.Controls.Add(Me.ButtonPreset_4mA)
        Me.Panel9.Controls.Add(Me.TxtCalOut20mA)
        Me.Panel9.Controls.Add(Me.TxtCalOut4mA)
        Me.Panel9.Controls.Add(Me.ButtonCal_20mA)
        Me.Panel9.Controls.Add(Me.ButtonCal_4mA)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(341, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(396, 151)
        Me.Panel9.TabIndex = 239
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(213, 129)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        '
        'txtCalSample
        '
        Me.txtCalSample.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(113, 60)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(95, 32)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset_20mA
        '
        Me.ButtonPreset_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset_20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset_20mA.Location = New System.Drawing.Point(13, 67)
        Me.ButtonPreset_20mA.Name = "ButtonPreset_20mA"
        Me.ButtonPreset_20mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonPreset_20mA.TabIndex = 221
        Me.ButtonPreset_20mA.Text = "SET 20 mA"
        Me.ButtonPreset_20mA.UseVisualStyleBackColor = False
        '
        'ButtonPreset_4mA
        '
        Me.ButtonPreset_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset_4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset_4mA.Location = New System.Drawing.Point(13, 30)
        Me.ButtonPreset_4mA.Name = "ButtonPreset_4mA"
        Me.ButtonPreset_4mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonPreset_4mA.TabIndex = 220
        Me.ButtonPreset_4mA.Text = "SET 4 mA"
        Me.ButtonPreset_4mA.UseVisualStyleBackColor = False
        '
        'TxtCalOut20mA
        '
        Me.TxtCalOut20mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOut20mA.Location = New System.Drawing.Point(312, 69)
        Me.TxtCalOut20mA.Name = "TxtCalOut20mA"
        Me.TxtCalOut20mA.ReadOnly = True
        Me.TxtCalOut20mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOut20mA.TabIndex = 148
        Me.TxtCalOut20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCalOut4mA
        '
        Me.TxtCalOut4mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOut4mA.Location = New System.Drawing.Point(312, 30)
        Me.TxtCalOut4mA.Name = "TxtCalOut4mA"
        Me.TxtCalOut4mA.ReadOnly = True
        Me.TxtCalOut4mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOut4mA.TabIndex = 147
        Me.TxtCalOut4mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal_20mA
        '
        Me.ButtonCal_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_20mA.Location = New System.Drawing.Point(216, 67)
        Me.ButtonCal_20mA.Name = "ButtonCal_20mA"
        Me.ButtonCal_20mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonCal_20mA.TabIndex = 144
        Me.ButtonCal_20mA.Text = "20 mA CAL"
        Me.ButtonCal_20mA.UseVisualStyleBackColor = False
        '
        'ButtonCal_4mA
        '
        Me.ButtonCal_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_4mA.Location = New System.Drawing.Point(216, 28)
        Me.ButtonCal_4mA.Name = "ButtonCal_4mA"
        Me.ButtonCal_4mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonCal_4mA.TabIndex = 143
        Me.ButtonCal_4mA.Text = "4 mA CAL"
        Me.ButtonCal_4mA.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(755, 11)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'VALNOTRA1610
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 547)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1610"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1630 - DIN RAIL MOUNTED  Relay AMP"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me._20mA_Trim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._4mA_Trim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
