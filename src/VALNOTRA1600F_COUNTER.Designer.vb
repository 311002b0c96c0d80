Partial Class VALNOTRA1600F_COUNTER
    Inherits System.Windows.Forms.Form

    Friend WithEvents ResetRelay As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AnaOut As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents SignalOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents BipolarVoltsOut As System.Windows.Forms.RadioButton
    Friend WithEvents SignalOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents VoltsOut As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mAOut As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents OutputSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ProcessOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TagNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblProcessOutUnits As System.Windows.Forms.Label
    Friend WithEvents ProcessOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Relay As System.Windows.Forms.TabPage
    Friend WithEvents PanelPulse As System.Windows.Forms.Panel
    Friend WithEvents PanelPulseAction As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents BatchReset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents PanelTripAction As System.Windows.Forms.Panel
    Friend WithEvents lblRelayUnits2 As System.Windows.Forms.Label
    Friend WithEvents RelayHyst As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHyst As System.Windows.Forms.Label
    Friend WithEvents PulseDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelayUnits1 As System.Windows.Forms.Label
    Friend WithEvents LabelPulse As System.Windows.Forms.Label
    Friend WithEvents RelayActions As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSetpoint As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents RelaySetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelRelaySource As System.Windows.Forms.Label
    Friend WithEvents RelaySource As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Maths As System.Windows.Forms.TabPage
    Friend WithEvents PanelFunction As System.Windows.Forms.Panel
    Friend WithEvents TotalFunction As System.Windows.Forms.ComboBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Totals As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents totalUnits As System.Windows.Forms.TextBox
    Friend WithEvents PanelTotalA As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TotalReset_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents totalstart_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents CountDown_A As System.Windows.Forms.RadioButton
    Friend WithEvents CountUp_A As System.Windows.Forms.RadioButton
    Friend WithEvents PanelTotalB As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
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
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.ranelReset = New System.Windows.Forms.Panel()
        Me.ResetAllTotals = New System.Windows.Forms.Button()
        Me.ResetTotalB = New System.Windows.Forms.Button()
        Me.ResetTotalA = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OutSignal = New System.Windows.Forms.Label()
        Me.PanelFunctions = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.PanelChBLiveData = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.total_B = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PanelChALiveData = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.total_A = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.TotalFunction_Data = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TotalFunctionData = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panelbatchcounter = New System.Windows.Forms.Panel()
        Me.totalreset_B = New System.Windows.Forms.NumericUpDown()
        Me.TotalStart_B = New System.Windows.Forms.NumericUpDown()
        Me.CountDown_B = New System.Windows.Forms.RadioButton()
        Me.CountUp_B = New System.Windows.Forms.RadioButton()
        Me.Sensors = New System.Windows.Forms.TabPage()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.cboSelectInputType = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Excitation_A = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelChBSensor = New System.Windows.Forms.Panel()
        Me.PanelControl = New System.Windows.Forms.Panel()
        Me.rstRelay = New System.Windows.Forms.CheckBox()
        Me.rstBatch = New System.Windows.Forms.CheckBox()
        Me.RstTotalA = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ControlActiveAction = New System.Windows.Forms.ComboBox()
        Me.SignalType_B = New System.Windows.Forms.ComboBox()
        Me.lblchBsignal = New System.Windows.Forms.Label()
        Me.PanelChASensor = New System.Windows.Forms.Panel()
        Me.SignalType_A = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TotalReset_A_count_down = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.totalreset_B_count_down = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CountHalted_A = New System.Windows.Forms.RadioButton()
        Me.CountHalted_B = New System.Windows.Forms.RadioButton()
        Me.lblsensorbtype = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CountActions = New System.Windows.Forms.ComboBox()
        Me.Discrete_state = New System.Windows.Forms.Label()
        Me.lblprocessunits1 = New System.Windows.Forms.Label()
        Me.KfactorA = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblProcesUnits2 = New System.Windows.Forms.Label()
        Me.KfactorB = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblprocessunits3 = New System.Windows.Forms.Label()
        Me.lblprocessunits4 = New System.Windows.Forms.Label()
        Me.lblprocessunits5 = New System.Windows.Forms.Label()
        Me.count_A = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.count_B = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.setpresetb = New System.Windows.Forms.CheckBox()
        Me.SetPresetA = New System.Windows.Forms.CheckBox()
        Me.PresetA = New System.Windows.Forms.NumericUpDown()
        Me.PresetB = New System.Windows.Forms.NumericUpDown()
        Me.history = New System.Windows.Forms.TabPage()
        Me.DeviceLabel = New System.Windows.Forms.Label()
        Me.ButtonresetHistory = New System.Windows.Forms.Button()
        Me.SoftwareVersion = New System.Windows.Forms.Label()
        Me.powerup = New System.Windows.Forms.Label()
        Me.ButtonReadHistory = New System.Windows.Forms.Button()
        Me.OperationalTime = New System.Windows.Forms.Label()
        Me.Labeloptime = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ResetRelay = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.AnaOut = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SignalOutLow = New System.Windows.Forms.NumericUpDown()
        Me.BipolarVoltsOut = New System.Windows.Forms.RadioButton()
        Me.SignalOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.VoltsOut = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mAOut = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.OutputSource = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ProcessOutLow = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TagNumber = New System.Windows.Forms.TextBox()
        Me.lblProcessOutUnits = New System.Windows.Forms.Label()
        Me.ProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.Relay = New System.Windows.Forms.TabPage()
        Me.PanelPulse = New System.Windows.Forms.Panel()
        Me.PanelPulseAction = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BatchReset = New System.Windows.Forms.NumericUpDown()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.PanelTripAction = New System.Windows.Forms.Panel()
        Me.lblRelayUnits2 = New System.Windows.Forms.Label()
        Me.RelayHyst = New System.Windows.Forms.NumericUpDown()
        Me.LabelHyst = New System.Windows.Forms.Label()
        Me.PulseDuration = New System.Windows.Forms.NumericUpDown()
        Me.lblRelayUnits1 = New System.Windows.Forms.Label()
        Me.LabelPulse = New System.Windows.Forms.Label()
        Me.RelayActions = New System.Windows.Forms.ComboBox()
        Me.LabelSetpoint = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.RelaySetpoint = New System.Windows.Forms.NumericUpDown()
        Me.LabelRelaySource = New System.Windows.Forms.Label()
        Me.RelaySource = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Maths = New System.Windows.Forms.TabPage()
        Me.PanelFunction = New System.Windows.Forms.Panel()
        Me.TotalFunction = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Totals = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.totalUnits = New System.Windows.Forms.TextBox()
        Me.PanelTotalA = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TotalReset_A = New System.Windows.Forms.NumericUpDown()
        Me.totalstart_A = New System.Windows.Forms.NumericUpDown()
        Me.CountDown_A = New System.Windows.Forms.RadioButton()
        Me.CountUp_A = New System.Windows.Forms.RadioButton()
        Me.PanelTotalB = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.Timer1.Interval = 1000
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.ToolStripButton1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Text = "Write"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Text = "Read"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Text = "File Save"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Text = "File Load"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Text = "READ PROCESS"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.Text = "Scan"
        Me.Timerscan.Interval = 5000
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Text = "SYNC DEVICE"
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Name = "Help"
        Me.Help.Text = "Help"
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Close"
        Me.PanelData.Controls.Add(Me.ranelReset)
        Me.PanelData.Controls.Add(Me.Panel16)
        Me.PanelData.Controls.Add(Me.PanelFunctions)
        Me.PanelData.Controls.Add(Me.PanelChBLiveData)
        Me.PanelData.Controls.Add(Me.PanelChALiveData)
        Me.PanelData.Controls.Add(Me.PanelMonitor)
        Me.PanelData.Location = New System.Drawing.Point(6, 30)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(370, 552)
        Me.ranelReset.Controls.Add(Me.ResetAllTotals)
        Me.ranelReset.Controls.Add(Me.ResetTotalB)
        Me.ranelReset.Controls.Add(Me.ResetTotalA)
        Me.ranelReset.Location = New System.Drawing.Point(6, 6)
        Me.ranelReset.Name = "ranelReset"
        Me.ranelReset.Size = New System.Drawing.Size(352, 74)
        Me.ResetAllTotals.Location = New System.Drawing.Point(6, 6)
        Me.ResetAllTotals.Name = "ResetAllTotals"
        Me.ResetAllTotals.Size = New System.Drawing.Size(150, 23)
        Me.ResetAllTotals.Text = "Reset All Totals"
        Me.ResetTotalB.Location = New System.Drawing.Point(176, 6)
        Me.ResetTotalB.Name = "ResetTotalB"
        Me.ResetTotalB.Size = New System.Drawing.Size(150, 23)
        Me.ResetTotalB.Text = "Reset Total B"
        Me.ResetTotalA.Location = New System.Drawing.Point(6, 37)
        Me.ResetTotalA.Name = "ResetTotalA"
        Me.ResetTotalA.Size = New System.Drawing.Size(150, 23)
        Me.ResetTotalA.Text = "Reset Total A"
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.OutSignal)
        Me.Panel16.Location = New System.Drawing.Point(6, 86)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(352, 40)
        Me.Label21.Location = New System.Drawing.Point(6, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 20)
        Me.Label21.AutoSize = True
        Me.OutSignal.Location = New System.Drawing.Point(176, 6)
        Me.OutSignal.Name = "OutSignal"
        Me.OutSignal.Size = New System.Drawing.Size(160, 20)
        Me.OutSignal.Text = "Out Signal"
        Me.OutSignal.AutoSize = True
        Me.PanelFunctions.Controls.Add(Me.Label76)
        Me.PanelFunctions.Controls.Add(Me.TotalFunction_Data)
        Me.PanelFunctions.Controls.Add(Me.Label77)
        Me.PanelFunctions.Location = New System.Drawing.Point(6, 132)
        Me.PanelFunctions.Name = "PanelFunctions"
        Me.PanelFunctions.Size = New System.Drawing.Size(352, 68)
        Me.Label76.Location = New System.Drawing.Point(6, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(160, 20)
        Me.Label76.AutoSize = True
        Me.PanelChBLiveData.Controls.Add(Me.Label37)
        Me.PanelChBLiveData.Controls.Add(Me.total_B)
        Me.PanelChBLiveData.Controls.Add(Me.Label25)
        Me.PanelChBLiveData.Controls.Add(Me.count_B)
        Me.PanelChBLiveData.Controls.Add(Me.Label16)
        Me.PanelChBLiveData.Location = New System.Drawing.Point(6, 206)
        Me.PanelChBLiveData.Name = "PanelChBLiveData"
        Me.PanelChBLiveData.Size = New System.Drawing.Size(352, 96)
        Me.Label37.Location = New System.Drawing.Point(6, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(160, 20)
        Me.Label37.AutoSize = True
        Me.total_B.Location = New System.Drawing.Point(176, 6)
        Me.total_B.Name = "total_B"
        Me.total_B.Size = New System.Drawing.Size(160, 20)
        Me.total_B.Text = "total B"
        Me.total_B.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(160, 20)
        Me.Label25.AutoSize = True
        Me.PanelChALiveData.Controls.Add(Me.Label22)
        Me.PanelChALiveData.Controls.Add(Me.total_A)
        Me.PanelChALiveData.Controls.Add(Me.Label12)
        Me.PanelChALiveData.Controls.Add(Me.count_A)
        Me.PanelChALiveData.Controls.Add(Me.Label14)
        Me.PanelChALiveData.Location = New System.Drawing.Point(6, 308)
        Me.PanelChALiveData.Name = "PanelChALiveData"
        Me.PanelChALiveData.Size = New System.Drawing.Size(352, 96)
        Me.Label22.Location = New System.Drawing.Point(6, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 20)
        Me.Label22.AutoSize = True
        Me.total_A.Location = New System.Drawing.Point(176, 6)
        Me.total_A.Name = "total_A"
        Me.total_A.Size = New System.Drawing.Size(160, 20)
        Me.total_A.Text = "total A"
        Me.total_A.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 20)
        Me.Label12.AutoSize = True
        Me.PanelMonitor.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Controls.Add(Me.TotalFunctionData)
        Me.PanelMonitor.Controls.Add(Me.Label78)
        Me.PanelMonitor.Controls.Add(Me.Label1)
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 410)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(352, 130)
        Me.Label4.Location = New System.Drawing.Point(6, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.AutoSize = True
        Me.ScanRate.Location = New System.Drawing.Point(176, 6)
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(120, 20)
        Me.ScanRate.DecimalPlaces = 2
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.ScanRate.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.ButtonScreen.Location = New System.Drawing.Point(6, 34)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(150, 23)
        Me.ButtonScreen.Text = "Screen"
        Me.lblMonitor.Location = New System.Drawing.Point(176, 34)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(160, 20)
        Me.lblMonitor.Text = "Monitor"
        Me.lblMonitor.AutoSize = True
        Me.ButtonHalt.Location = New System.Drawing.Point(6, 65)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(150, 23)
        Me.ButtonHalt.Text = "Halt"
        Me.TotalFunction_Data.Location = New System.Drawing.Point(176, 6)
        Me.TotalFunction_Data.Name = "TotalFunction_Data"
        Me.TotalFunction_Data.Size = New System.Drawing.Size(160, 20)
        Me.TotalFunction_Data.Text = "Total Function Data"
        Me.TotalFunction_Data.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(6, 34)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(160, 20)
        Me.Label77.AutoSize = True
        Me.TotalFunctionData.Location = New System.Drawing.Point(176, 65)
        Me.TotalFunctionData.Name = "TotalFunctionData"
        Me.TotalFunctionData.Size = New System.Drawing.Size(160, 20)
        Me.TotalFunctionData.Text = "Total Function Data"
        Me.TotalFunctionData.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(6, 96)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(160, 20)
        Me.Label78.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(176, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.AutoSize = True
        Me.Panelbatchcounter.Controls.Add(Me.ResetRelay)
        Me.Panelbatchcounter.Controls.Add(Me.Button1)
        Me.Panelbatchcounter.Location = New System.Drawing.Point(6, 6)
        Me.Panelbatchcounter.Name = "Panelbatchcounter"
        Me.Panelbatchcounter.Size = New System.Drawing.Size(352, 43)
        Me.totalreset_B.Location = New System.Drawing.Point(6, 6)
        Me.totalreset_B.Name = "totalreset_B"
        Me.totalreset_B.Size = New System.Drawing.Size(120, 20)
        Me.totalreset_B.DecimalPlaces = 3
        Me.totalreset_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalreset_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.TotalStart_B.Location = New System.Drawing.Point(176, 6)
        Me.TotalStart_B.Name = "TotalStart_B"
        Me.TotalStart_B.Size = New System.Drawing.Size(120, 20)
        Me.TotalStart_B.DecimalPlaces = 3
        Me.TotalStart_B.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalStart_B.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CountDown_B.Location = New System.Drawing.Point(6, 34)
        Me.CountDown_B.Name = "CountDown_B"
        Me.CountDown_B.Size = New System.Drawing.Size(160, 24)
        Me.CountDown_B.Text = "Count Down B"
        Me.CountUp_B.Location = New System.Drawing.Point(176, 34)
        Me.CountUp_B.Name = "CountUp_B"
        Me.CountUp_B.Size = New System.Drawing.Size(160, 24)
        Me.CountUp_B.Text = "Count Up B"
        Me.Sensors.Controls.Add(Me.Panel18)
        Me.Sensors.Controls.Add(Me.Panel17)
        Me.Sensors.Controls.Add(Me.PanelChBSensor)
        Me.Sensors.Controls.Add(Me.PanelChASensor)
        Me.Sensors.Name = "Sensors"
        Me.Sensors.Size = New System.Drawing.Size(692, 734)
        Me.Sensors.Text = "Sensors"
        Me.Panel18.Controls.Add(Me.cboSelectInputType)
        Me.Panel18.Controls.Add(Me.Label23)
        Me.Panel18.Location = New System.Drawing.Point(6, 6)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(352, 41)
        Me.cboSelectInputType.Location = New System.Drawing.Point(6, 6)
        Me.cboSelectInputType.Name = "cboSelectInputType"
        Me.cboSelectInputType.Size = New System.Drawing.Size(150, 21)
        Me.cboSelectInputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectInputType.Items.AddRange(New Object() {"Dual", "Single"})
        Me.Label23.Location = New System.Drawing.Point(176, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 20)
        Me.Label23.AutoSize = True
        Me.Panel17.Controls.Add(Me.Excitation_A)
        Me.Panel17.Controls.Add(Me.Label13)
        Me.Panel17.Location = New System.Drawing.Point(6, 53)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(352, 41)
        Me.Excitation_A.Location = New System.Drawing.Point(6, 6)
        Me.Excitation_A.Name = "Excitation_A"
        Me.Excitation_A.Items.AddRange(New Object() {"Standard excitation"})
        Me.Excitation_A.Size = New System.Drawing.Size(150, 21)
        Me.Excitation_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label13.Location = New System.Drawing.Point(176, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 20)
        Me.Label13.AutoSize = True
        Me.PanelChBSensor.Controls.Add(Me.SignalType_B)
        Me.PanelChBSensor.Controls.Add(Me.lblchBsignal)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbtype)
        Me.PanelChBSensor.Location = New System.Drawing.Point(6, 100)
        Me.PanelChBSensor.Name = "PanelChBSensor"
        Me.PanelChBSensor.Size = New System.Drawing.Size(352, 69)
        Me.PanelControl.Controls.Add(Me.rstRelay)
        Me.PanelControl.Controls.Add(Me.rstBatch)
        Me.PanelControl.Controls.Add(Me.RstTotalA)
        Me.PanelControl.Controls.Add(Me.Label28)
        Me.PanelControl.Controls.Add(Me.Label7)
        Me.PanelControl.Controls.Add(Me.ControlActiveAction)
        Me.PanelControl.Controls.Add(Me.Label3)
        Me.PanelControl.Controls.Add(Me.Label18)
        Me.PanelControl.Controls.Add(Me.CountActions)
        Me.PanelControl.Location = New System.Drawing.Point(6, 6)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(352, 162)
        Me.rstRelay.Location = New System.Drawing.Point(6, 6)
        Me.rstRelay.Name = "rstRelay"
        Me.rstRelay.Size = New System.Drawing.Size(160, 24)
        Me.rstRelay.Text = "rst Relay"
        Me.rstBatch.Location = New System.Drawing.Point(176, 6)
        Me.rstBatch.Name = "rstBatch"
        Me.rstBatch.Size = New System.Drawing.Size(160, 24)
        Me.rstBatch.Text = "rst Batch"
        Me.RstTotalA.Location = New System.Drawing.Point(6, 38)
        Me.RstTotalA.Name = "RstTotalA"
        Me.RstTotalA.Size = New System.Drawing.Size(160, 24)
        Me.RstTotalA.Text = "Rst Total A"
        Me.Label28.Location = New System.Drawing.Point(176, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 20)
        Me.Label28.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.AutoSize = True
        Me.ControlActiveAction.Location = New System.Drawing.Point(176, 70)
        Me.ControlActiveAction.Name = "ControlActiveAction"
        Me.ControlActiveAction.Items.AddRange(New Object() {"No action"})
        Me.ControlActiveAction.Size = New System.Drawing.Size(150, 21)
        Me.ControlActiveAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SignalType_B.Location = New System.Drawing.Point(6, 6)
        Me.SignalType_B.Name = "SignalType_B"
        Me.SignalType_B.Items.AddRange(New Object() {"Standard signal"})
        Me.SignalType_B.Size = New System.Drawing.Size(150, 21)
        Me.SignalType_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblchBsignal.Location = New System.Drawing.Point(176, 6)
        Me.lblchBsignal.Name = "lblchBsignal"
        Me.lblchBsignal.Size = New System.Drawing.Size(160, 20)
        Me.lblchBsignal.Text = "ch Bsignal"
        Me.lblchBsignal.AutoSize = True
        Me.PanelChASensor.Controls.Add(Me.SignalType_A)
        Me.PanelChASensor.Controls.Add(Me.Label2)
        Me.PanelChASensor.Controls.Add(Me.Discrete_state)
        Me.PanelChASensor.Controls.Add(Me.lblprocessunits3)
        Me.PanelChASensor.Controls.Add(Me.lblprocessunits4)
        Me.PanelChASensor.Controls.Add(Me.lblprocessunits5)
        Me.PanelChASensor.Location = New System.Drawing.Point(6, 175)
        Me.PanelChASensor.Name = "PanelChASensor"
        Me.PanelChASensor.Size = New System.Drawing.Size(352, 97)
        Me.SignalType_A.Location = New System.Drawing.Point(6, 6)
        Me.SignalType_A.Name = "SignalType_A"
        Me.SignalType_A.Items.AddRange(New Object() {"Standard signal"})
        Me.SignalType_A.Size = New System.Drawing.Size(150, 21)
        Me.SignalType_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label2.Location = New System.Drawing.Point(176, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.AutoSize = True
        Me.TabControl1.Controls.Add(Me.Sensors)
        Me.TabControl1.Controls.Add(Me.history)
        Me.TabControl1.Controls.Add(Me.AnaOut)
        Me.TabControl1.Controls.Add(Me.Relay)
        Me.TabControl1.Controls.Add(Me.Maths)
        Me.TabControl1.Controls.Add(Me.Totals)
        Me.TabControl1.Location = New System.Drawing.Point(382, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(700, 760)
        Me.TotalReset_A_count_down.Location = New System.Drawing.Point(6, 6)
        Me.TotalReset_A_count_down.Name = "TotalReset_A_count_down"
        Me.TotalReset_A_count_down.Size = New System.Drawing.Size(120, 20)
        Me.TotalReset_A_count_down.DecimalPlaces = 3
        Me.TotalReset_A_count_down.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalReset_A_count_down.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label8.Location = New System.Drawing.Point(176, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.AutoSize = True
        Me.totalreset_B_count_down.Location = New System.Drawing.Point(6, 66)
        Me.totalreset_B_count_down.Name = "totalreset_B_count_down"
        Me.totalreset_B_count_down.Size = New System.Drawing.Size(120, 20)
        Me.totalreset_B_count_down.DecimalPlaces = 3
        Me.totalreset_B_count_down.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalreset_B_count_down.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label9.Location = New System.Drawing.Point(176, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 20)
        Me.Label9.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.AutoSize = True
        Me.CountHalted_A.Location = New System.Drawing.Point(6, 34)
        Me.CountHalted_A.Name = "CountHalted_A"
        Me.CountHalted_A.Size = New System.Drawing.Size(160, 24)
        Me.CountHalted_A.Text = "Count Halted A"
        Me.CountHalted_B.Location = New System.Drawing.Point(6, 94)
        Me.CountHalted_B.Name = "CountHalted_B"
        Me.CountHalted_B.Size = New System.Drawing.Size(160, 24)
        Me.CountHalted_B.Text = "Count Halted B"
        Me.lblsensorbtype.Location = New System.Drawing.Point(6, 35)
        Me.lblsensorbtype.Name = "lblsensorbtype"
        Me.lblsensorbtype.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbtype.Text = "sensorbtype"
        Me.lblsensorbtype.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(176, 99)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 20)
        Me.Label18.AutoSize = True
        Me.CountActions.Location = New System.Drawing.Point(6, 127)
        Me.CountActions.Name = "CountActions"
        Me.CountActions.Items.AddRange(New Object() {"No count action"})
        Me.CountActions.Size = New System.Drawing.Size(150, 21)
        Me.CountActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Discrete_state.Location = New System.Drawing.Point(6, 35)
        Me.Discrete_state.Name = "Discrete_state"
        Me.Discrete_state.Size = New System.Drawing.Size(160, 20)
        Me.Discrete_state.Text = "Discrete state"
        Me.Discrete_state.AutoSize = True
        Me.lblprocessunits1.Location = New System.Drawing.Point(176, 34)
        Me.lblprocessunits1.Name = "lblprocessunits1"
        Me.lblprocessunits1.Size = New System.Drawing.Size(160, 20)
        Me.lblprocessunits1.Text = "processunits1"
        Me.lblprocessunits1.AutoSize = True
        Me.KfactorA.Location = New System.Drawing.Point(6, 66)
        Me.KfactorA.Name = "KfactorA"
        Me.KfactorA.Size = New System.Drawing.Size(120, 20)
        Me.KfactorA.DecimalPlaces = 3
        Me.KfactorA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KfactorA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label10.Location = New System.Drawing.Point(176, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 20)
        Me.Label10.AutoSize = True
        Me.lblProcesUnits2.Location = New System.Drawing.Point(176, 94)
        Me.lblProcesUnits2.Name = "lblProcesUnits2"
        Me.lblProcesUnits2.Size = New System.Drawing.Size(160, 20)
        Me.lblProcesUnits2.Text = "Proces Units2"
        Me.lblProcesUnits2.AutoSize = True
        Me.KfactorB.Location = New System.Drawing.Point(6, 126)
        Me.KfactorB.Name = "KfactorB"
        Me.KfactorB.Size = New System.Drawing.Size(120, 20)
        Me.KfactorB.DecimalPlaces = 3
        Me.KfactorB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KfactorB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label11.Location = New System.Drawing.Point(176, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 20)
        Me.Label11.AutoSize = True
        Me.lblprocessunits3.Location = New System.Drawing.Point(176, 35)
        Me.lblprocessunits3.Name = "lblprocessunits3"
        Me.lblprocessunits3.Size = New System.Drawing.Size(160, 20)
        Me.lblprocessunits3.Text = "processunits3"
        Me.lblprocessunits3.AutoSize = True
        Me.lblprocessunits4.Location = New System.Drawing.Point(6, 63)
        Me.lblprocessunits4.Name = "lblprocessunits4"
        Me.lblprocessunits4.Size = New System.Drawing.Size(160, 20)
        Me.lblprocessunits4.Text = "processunits4"
        Me.lblprocessunits4.AutoSize = True
        Me.lblprocessunits5.Location = New System.Drawing.Point(176, 63)
        Me.lblprocessunits5.Name = "lblprocessunits5"
        Me.lblprocessunits5.Size = New System.Drawing.Size(160, 20)
        Me.lblprocessunits5.Text = "processunits5"
        Me.lblprocessunits5.AutoSize = True
        Me.count_A.Location = New System.Drawing.Point(176, 34)
        Me.count_A.Name = "count_A"
        Me.count_A.Size = New System.Drawing.Size(160, 20)
        Me.count_A.Text = "count A"
        Me.count_A.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 20)
        Me.Label14.AutoSize = True
        Me.count_B.Location = New System.Drawing.Point(176, 34)
        Me.count_B.Name = "count_B"
        Me.count_B.Size = New System.Drawing.Size(160, 20)
        Me.count_B.Text = "count B"
        Me.count_B.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 20)
        Me.Label16.AutoSize = True
        Me.setpresetb.Location = New System.Drawing.Point(6, 154)
        Me.setpresetb.Name = "setpresetb"
        Me.setpresetb.Size = New System.Drawing.Size(160, 24)
        Me.setpresetb.Text = "setpresetb"
        Me.SetPresetA.Location = New System.Drawing.Point(6, 94)
        Me.SetPresetA.Name = "SetPresetA"
        Me.SetPresetA.Size = New System.Drawing.Size(160, 24)
        Me.SetPresetA.Text = "Set Preset A"
        Me.PresetA.Location = New System.Drawing.Point(176, 94)
        Me.PresetA.Name = "PresetA"
        Me.PresetA.Size = New System.Drawing.Size(120, 20)
        Me.PresetA.DecimalPlaces = 3
        Me.PresetA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PresetA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.PresetB.Location = New System.Drawing.Point(176, 154)
        Me.PresetB.Name = "PresetB"
        Me.PresetB.Size = New System.Drawing.Size(120, 20)
        Me.PresetB.DecimalPlaces = 3
        Me.PresetB.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PresetB.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.history.Controls.Add(Me.DeviceLabel)
        Me.history.Controls.Add(Me.ButtonresetHistory)
        Me.history.Controls.Add(Me.SoftwareVersion)
        Me.history.Controls.Add(Me.powerup)
        Me.history.Controls.Add(Me.ButtonReadHistory)
        Me.history.Controls.Add(Me.OperationalTime)
        Me.history.Controls.Add(Me.Labeloptime)
        Me.history.Name = "history"
        Me.history.Size = New System.Drawing.Size(692, 734)
        Me.history.Text = "history"
        Me.DeviceLabel.Location = New System.Drawing.Point(6, 6)
        Me.DeviceLabel.Name = "DeviceLabel"
        Me.DeviceLabel.Size = New System.Drawing.Size(160, 20)
        Me.DeviceLabel.Text = "Device Label"
        Me.DeviceLabel.AutoSize = True
        Me.ButtonresetHistory.Location = New System.Drawing.Point(176, 6)
        Me.ButtonresetHistory.Name = "ButtonresetHistory"
        Me.ButtonresetHistory.Size = New System.Drawing.Size(150, 23)
        Me.ButtonresetHistory.Text = "reset History"
        Me.SoftwareVersion.Location = New System.Drawing.Point(346, 6)
        Me.SoftwareVersion.Name = "SoftwareVersion"
        Me.SoftwareVersion.Size = New System.Drawing.Size(160, 20)
        Me.SoftwareVersion.Text = "Software Version"
        Me.SoftwareVersion.AutoSize = True
        Me.powerup.Location = New System.Drawing.Point(516, 6)
        Me.powerup.Name = "powerup"
        Me.powerup.Size = New System.Drawing.Size(160, 20)
        Me.powerup.Text = "powerup"
        Me.powerup.AutoSize = True
        Me.ButtonReadHistory.Location = New System.Drawing.Point(6, 37)
        Me.ButtonReadHistory.Name = "ButtonReadHistory"
        Me.ButtonReadHistory.Size = New System.Drawing.Size(150, 23)
        Me.ButtonReadHistory.Text = "Read History"
        Me.OperationalTime.Location = New System.Drawing.Point(176, 37)
        Me.OperationalTime.Name = "OperationalTime"
        Me.OperationalTime.Size = New System.Drawing.Size(160, 20)
        Me.OperationalTime.Text = "Operational Time"
        Me.OperationalTime.AutoSize = True
        Me.Labeloptime.Location = New System.Drawing.Point(346, 37)
        Me.Labeloptime.Name = "Labeloptime"
        Me.Labeloptime.Size = New System.Drawing.Size(160, 20)
        Me.Labeloptime.Text = "optime"
        Me.Labeloptime.AutoSize = True
        Me.Timer2.Interval = 300
        Me.Timer3.Interval = 300
        Me.Timer4.Interval = 300
        Me.Timer5.Interval = 300
        Me.ResetRelay.Location = New System.Drawing.Point(6, 6)
        Me.ResetRelay.Name = "ResetRelay"
        Me.ResetRelay.Size = New System.Drawing.Size(150, 23)
        Me.ResetRelay.Text = "Reset Relay"
        Me.Button1.Location = New System.Drawing.Point(176, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 23)
        Me.Button1.Text = "Button1"
        Me.AnaOut.Controls.Add(Me.Panel7)
        Me.AnaOut.Controls.Add(Me.Panel6)
        Me.AnaOut.Name = "AnaOut"
        Me.AnaOut.Size = New System.Drawing.Size(692, 734)
        Me.AnaOut.Text = "Ana Out"
        Me.Panel7.Controls.Add(Me.Label44)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.SignalOutLow)
        Me.Panel7.Controls.Add(Me.BipolarVoltsOut)
        Me.Panel7.Controls.Add(Me.SignalOutHigh)
        Me.Panel7.Controls.Add(Me.VoltsOut)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.mAOut)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(352, 164)
        Me.Label44.Location = New System.Drawing.Point(6, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(160, 20)
        Me.Label44.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(176, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(160, 20)
        Me.Label31.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 34)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(160, 20)
        Me.Label38.AutoSize = True
        Me.SignalOutLow.Location = New System.Drawing.Point(176, 34)
        Me.SignalOutLow.Name = "SignalOutLow"
        Me.SignalOutLow.Size = New System.Drawing.Size(120, 20)
        Me.SignalOutLow.DecimalPlaces = 3
        Me.SignalOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalOutLow.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.BipolarVoltsOut.Location = New System.Drawing.Point(6, 62)
        Me.BipolarVoltsOut.Name = "BipolarVoltsOut"
        Me.BipolarVoltsOut.Size = New System.Drawing.Size(160, 24)
        Me.BipolarVoltsOut.Text = "Bipolar Volts Out"
        Me.SignalOutHigh.Location = New System.Drawing.Point(176, 62)
        Me.SignalOutHigh.Name = "SignalOutHigh"
        Me.SignalOutHigh.Size = New System.Drawing.Size(120, 20)
        Me.SignalOutHigh.DecimalPlaces = 3
        Me.SignalOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SignalOutHigh.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.VoltsOut.Location = New System.Drawing.Point(6, 94)
        Me.VoltsOut.Name = "VoltsOut"
        Me.VoltsOut.Size = New System.Drawing.Size(160, 24)
        Me.VoltsOut.Text = "Volts Out"
        Me.Label17.Location = New System.Drawing.Point(176, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 20)
        Me.Label17.AutoSize = True
        Me.mAOut.Location = New System.Drawing.Point(6, 126)
        Me.mAOut.Name = "mAOut"
        Me.mAOut.Size = New System.Drawing.Size(160, 24)
        Me.mAOut.Text = "mA Out"
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.OutputSource)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.ProcessOutLow)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.TagNumber)
        Me.Panel6.Controls.Add(Me.lblProcessOutUnits)
        Me.Panel6.Controls.Add(Me.ProcessOutHigh)
        Me.Panel6.Location = New System.Drawing.Point(6, 176)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(352, 153)
        Me.Label43.Location = New System.Drawing.Point(6, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(160, 20)
        Me.Label43.AutoSize = True
        Me.OutputSource.Location = New System.Drawing.Point(176, 6)
        Me.OutputSource.Name = "OutputSource"
        Me.OutputSource.Items.AddRange(New Object() {"Total(A)", "Total(B)", "Total function"})
        Me.OutputSource.Size = New System.Drawing.Size(150, 21)
        Me.OutputSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label15.Location = New System.Drawing.Point(6, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 20)
        Me.Label15.AutoSize = True
        Me.ProcessOutLow.Location = New System.Drawing.Point(176, 35)
        Me.ProcessOutLow.Name = "ProcessOutLow"
        Me.ProcessOutLow.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutLow.DecimalPlaces = 3
        Me.ProcessOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutLow.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label5.Location = New System.Drawing.Point(6, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(176, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 91)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 20)
        Me.Label41.AutoSize = True
        Me.TagNumber.Location = New System.Drawing.Point(176, 91)
        Me.TagNumber.Name = "TagNumber"
        Me.TagNumber.Size = New System.Drawing.Size(150, 20)
        Me.lblProcessOutUnits.Location = New System.Drawing.Point(6, 119)
        Me.lblProcessOutUnits.Name = "lblProcessOutUnits"
        Me.lblProcessOutUnits.Size = New System.Drawing.Size(160, 20)
        Me.lblProcessOutUnits.Text = "Process Out Units"
        Me.lblProcessOutUnits.AutoSize = True
        Me.ProcessOutHigh.Location = New System.Drawing.Point(176, 119)
        Me.ProcessOutHigh.Name = "ProcessOutHigh"
        Me.ProcessOutHigh.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutHigh.DecimalPlaces = 3
        Me.ProcessOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutHigh.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Relay.Controls.Add(Me.Panelbatchcounter)
        Me.Relay.Controls.Add(Me.PanelPulse)
        Me.Relay.Controls.Add(Me.PanelPulseAction)
        Me.Relay.Controls.Add(Me.PanelTripAction)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(692, 734)
        Me.Relay.Text = "Relay"
        Me.PanelPulse.Controls.Add(Me.lblRelayUnits1)
        Me.PanelPulse.Controls.Add(Me.RelayActions)
        Me.PanelPulse.Controls.Add(Me.LabelSetpoint)
        Me.PanelPulse.Controls.Add(Me.Label75)
        Me.PanelPulse.Controls.Add(Me.LabelRelaySource)
        Me.PanelPulse.Controls.Add(Me.RelaySource)
        Me.PanelPulse.Location = New System.Drawing.Point(6, 55)
        Me.PanelPulse.Name = "PanelPulse"
        Me.PanelPulse.Size = New System.Drawing.Size(352, 98)
        Me.PanelPulseAction.Controls.Add(Me.BatchReset)
        Me.PanelPulseAction.Controls.Add(Me.Label71)
        Me.PanelPulseAction.Location = New System.Drawing.Point(6, 159)
        Me.PanelPulseAction.Name = "PanelPulseAction"
        Me.PanelPulseAction.Size = New System.Drawing.Size(352, 40)
        Me.Label30.Location = New System.Drawing.Point(6, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(160, 20)
        Me.Label30.AutoSize = True
        Me.BatchReset.Location = New System.Drawing.Point(6, 6)
        Me.BatchReset.Name = "BatchReset"
        Me.BatchReset.Size = New System.Drawing.Size(120, 20)
        Me.BatchReset.DecimalPlaces = 3
        Me.BatchReset.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BatchReset.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label71.Location = New System.Drawing.Point(176, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(160, 20)
        Me.Label71.AutoSize = True
        Me.PanelTripAction.Controls.Add(Me.lblRelayUnits2)
        Me.PanelTripAction.Controls.Add(Me.RelayHyst)
        Me.PanelTripAction.Controls.Add(Me.LabelHyst)
        Me.PanelTripAction.Controls.Add(Me.PulseDuration)
        Me.PanelTripAction.Controls.Add(Me.LabelPulse)
        Me.PanelTripAction.Controls.Add(Me.RelaySetpoint)
        Me.PanelTripAction.Controls.Add(Me.Label39)
        Me.PanelTripAction.Location = New System.Drawing.Point(6, 205)
        Me.PanelTripAction.Name = "PanelTripAction"
        Me.PanelTripAction.Size = New System.Drawing.Size(352, 124)
        Me.lblRelayUnits2.Location = New System.Drawing.Point(6, 6)
        Me.lblRelayUnits2.Name = "lblRelayUnits2"
        Me.lblRelayUnits2.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits2.Text = "Relay Units2"
        Me.lblRelayUnits2.AutoSize = True
        Me.RelayHyst.Location = New System.Drawing.Point(176, 6)
        Me.RelayHyst.Name = "RelayHyst"
        Me.RelayHyst.Size = New System.Drawing.Size(120, 20)
        Me.RelayHyst.DecimalPlaces = 3
        Me.RelayHyst.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelayHyst.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelHyst.Location = New System.Drawing.Point(6, 34)
        Me.LabelHyst.Name = "LabelHyst"
        Me.LabelHyst.Size = New System.Drawing.Size(160, 20)
        Me.LabelHyst.Text = "Hyst"
        Me.LabelHyst.AutoSize = True
        Me.PulseDuration.Location = New System.Drawing.Point(176, 34)
        Me.PulseDuration.Name = "PulseDuration"
        Me.PulseDuration.Size = New System.Drawing.Size(120, 20)
        Me.PulseDuration.DecimalPlaces = 3
        Me.PulseDuration.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PulseDuration.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.lblRelayUnits1.Location = New System.Drawing.Point(6, 6)
        Me.lblRelayUnits1.Name = "lblRelayUnits1"
        Me.lblRelayUnits1.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits1.Text = "Relay Units1"
        Me.lblRelayUnits1.AutoSize = True
        Me.LabelPulse.Location = New System.Drawing.Point(6, 62)
        Me.LabelPulse.Name = "LabelPulse"
        Me.LabelPulse.Size = New System.Drawing.Size(160, 20)
        Me.LabelPulse.Text = "Pulse"
        Me.LabelPulse.AutoSize = True
        Me.RelayActions.Location = New System.Drawing.Point(176, 6)
        Me.RelayActions.Name = "RelayActions"
        Me.RelayActions.Items.AddRange(New Object() {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)", "Pulse (Total B signal)"})
        Me.RelayActions.Size = New System.Drawing.Size(150, 21)
        Me.RelayActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LabelSetpoint.Location = New System.Drawing.Point(6, 35)
        Me.LabelSetpoint.Name = "LabelSetpoint"
        Me.LabelSetpoint.Size = New System.Drawing.Size(160, 20)
        Me.LabelSetpoint.Text = "Setpoint"
        Me.LabelSetpoint.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(176, 35)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(160, 20)
        Me.Label75.AutoSize = True
        Me.RelaySetpoint.Location = New System.Drawing.Point(176, 62)
        Me.RelaySetpoint.Name = "RelaySetpoint"
        Me.RelaySetpoint.Size = New System.Drawing.Size(120, 20)
        Me.RelaySetpoint.DecimalPlaces = 3
        Me.RelaySetpoint.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelaySetpoint.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelRelaySource.Location = New System.Drawing.Point(6, 63)
        Me.LabelRelaySource.Name = "LabelRelaySource"
        Me.LabelRelaySource.Size = New System.Drawing.Size(160, 20)
        Me.LabelRelaySource.Text = "Relay Source"
        Me.LabelRelaySource.AutoSize = True
        Me.RelaySource.Location = New System.Drawing.Point(176, 63)
        Me.RelaySource.Name = "RelaySource"
        Me.RelaySource.Items.AddRange(New Object() {"Total(A)", "Total(B)", "Total function"})
        Me.RelaySource.Size = New System.Drawing.Size(150, 21)
        Me.RelaySource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label39.Location = New System.Drawing.Point(6, 90)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(160, 20)
        Me.Label39.AutoSize = True
        Me.Maths.Controls.Add(Me.PanelFunction)
        Me.Maths.Name = "Maths"
        Me.Maths.Size = New System.Drawing.Size(692, 734)
        Me.Maths.Text = "Maths"
        Me.PanelFunction.Controls.Add(Me.TotalFunction)
        Me.PanelFunction.Controls.Add(Me.Label68)
        Me.PanelFunction.Controls.Add(Me.Label58)
        Me.PanelFunction.Location = New System.Drawing.Point(6, 6)
        Me.PanelFunction.Name = "PanelFunction"
        Me.PanelFunction.Size = New System.Drawing.Size(352, 69)
        Me.TotalFunction.Location = New System.Drawing.Point(6, 6)
        Me.TotalFunction.Name = "TotalFunction"
        Me.TotalFunction.Items.AddRange(New Object() {"Total A + Total B"})
        Me.TotalFunction.Size = New System.Drawing.Size(150, 21)
        Me.TotalFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label68.Location = New System.Drawing.Point(176, 6)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(160, 20)
        Me.Label68.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 35)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(160, 20)
        Me.Label58.AutoSize = True
        Me.Totals.Controls.Add(Me.PanelControl)
        Me.Totals.Controls.Add(Me.Panel10)
        Me.Totals.Controls.Add(Me.PanelTotalA)
        Me.Totals.Controls.Add(Me.PanelTotalB)
        Me.Totals.Name = "Totals"
        Me.Totals.Size = New System.Drawing.Size(692, 734)
        Me.Totals.Text = "Totals"
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.totalUnits)
        Me.Panel10.Location = New System.Drawing.Point(6, 174)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(352, 40)
        Me.Label40.Location = New System.Drawing.Point(6, 6)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 20)
        Me.Label40.AutoSize = True
        Me.totalUnits.Location = New System.Drawing.Point(176, 6)
        Me.totalUnits.Name = "totalUnits"
        Me.totalUnits.Size = New System.Drawing.Size(150, 20)
        Me.PanelTotalA.Controls.Add(Me.TotalReset_A_count_down)
        Me.PanelTotalA.Controls.Add(Me.Label8)
        Me.PanelTotalA.Controls.Add(Me.CountHalted_A)
        Me.PanelTotalA.Controls.Add(Me.lblprocessunits1)
        Me.PanelTotalA.Controls.Add(Me.KfactorA)
        Me.PanelTotalA.Controls.Add(Me.Label10)
        Me.PanelTotalA.Controls.Add(Me.SetPresetA)
        Me.PanelTotalA.Controls.Add(Me.PresetA)
        Me.PanelTotalA.Controls.Add(Me.Label30)
        Me.PanelTotalA.Controls.Add(Me.Label57)
        Me.PanelTotalA.Controls.Add(Me.Label56)
        Me.PanelTotalA.Controls.Add(Me.Label49)
        Me.PanelTotalA.Controls.Add(Me.TotalReset_A)
        Me.PanelTotalA.Controls.Add(Me.totalstart_A)
        Me.PanelTotalA.Controls.Add(Me.CountDown_A)
        Me.PanelTotalA.Controls.Add(Me.CountUp_A)
        Me.PanelTotalA.Location = New System.Drawing.Point(6, 220)
        Me.PanelTotalA.Name = "PanelTotalA"
        Me.PanelTotalA.Size = New System.Drawing.Size(352, 248)
        Me.Label57.Location = New System.Drawing.Point(176, 126)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(160, 20)
        Me.Label57.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 154)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(160, 20)
        Me.Label56.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(176, 154)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(160, 20)
        Me.Label49.AutoSize = True
        Me.TotalReset_A.Location = New System.Drawing.Point(6, 182)
        Me.TotalReset_A.Name = "TotalReset_A"
        Me.TotalReset_A.Size = New System.Drawing.Size(120, 20)
        Me.TotalReset_A.DecimalPlaces = 3
        Me.TotalReset_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TotalReset_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.totalstart_A.Location = New System.Drawing.Point(176, 182)
        Me.totalstart_A.Name = "totalstart_A"
        Me.totalstart_A.Size = New System.Drawing.Size(120, 20)
        Me.totalstart_A.DecimalPlaces = 3
        Me.totalstart_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.totalstart_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CountDown_A.Location = New System.Drawing.Point(6, 210)
        Me.CountDown_A.Name = "CountDown_A"
        Me.CountDown_A.Size = New System.Drawing.Size(160, 24)
        Me.CountDown_A.Text = "Count Down A"
        Me.CountUp_A.Location = New System.Drawing.Point(176, 210)
        Me.CountUp_A.Name = "CountUp_A"
        Me.CountUp_A.Size = New System.Drawing.Size(160, 24)
        Me.CountUp_A.Text = "Count Up A"
        Me.PanelTotalB.Controls.Add(Me.totalreset_B)
        Me.PanelTotalB.Controls.Add(Me.TotalStart_B)
        Me.PanelTotalB.Controls.Add(Me.CountDown_B)
        Me.PanelTotalB.Controls.Add(Me.CountUp_B)
        Me.PanelTotalB.Controls.Add(Me.totalreset_B_count_down)
        Me.PanelTotalB.Controls.Add(Me.Label9)
        Me.PanelTotalB.Controls.Add(Me.CountHalted_B)
        Me.PanelTotalB.Controls.Add(Me.lblProcesUnits2)
        Me.PanelTotalB.Controls.Add(Me.KfactorB)
        Me.PanelTotalB.Controls.Add(Me.Label11)
        Me.PanelTotalB.Controls.Add(Me.setpresetb)
        Me.PanelTotalB.Controls.Add(Me.PresetB)
        Me.PanelTotalB.Controls.Add(Me.Label60)
        Me.PanelTotalB.Controls.Add(Me.Label34)
        Me.PanelTotalB.Controls.Add(Me.Label19)
        Me.PanelTotalB.Location = New System.Drawing.Point(6, 474)
        Me.PanelTotalB.Name = "PanelTotalB"
        Me.PanelTotalB.Size = New System.Drawing.Size(352, 248)
        Me.Label60.Location = New System.Drawing.Point(6, 186)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(160, 20)
        Me.Label60.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(176, 186)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(160, 20)
        Me.Label34.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 214)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 20)
        Me.Label19.AutoSize = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1094, 760)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "VALNOTRA1600F_COUNTER"
        Me.Text = "VALNOTRA1600F_COUNTER"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
