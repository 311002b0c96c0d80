Partial Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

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
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OutSignal = New System.Windows.Forms.Label()
        Me.PanelChALiveData = New System.Windows.Forms.Panel()
        Me.Frequency_A = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Excitation_A = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelChASensor = New System.Windows.Forms.Panel()
        Me.PresetA = New System.Windows.Forms.NumericUpDown()
        Me.SetPresetA = New System.Windows.Forms.CheckBox()
        Me.CutHigh_A = New System.Windows.Forms.NumericUpDown()
        Me.CutLow_A = New System.Windows.Forms.NumericUpDown()
        Me.LabelSensorAcutHigh = New System.Windows.Forms.Label()
        Me.LabelSensorAcutLow = New System.Windows.Forms.Label()
        Me.SampleTime_A = New System.Windows.Forms.ComboBox()
        Me.LabelSensorASample = New System.Windows.Forms.Label()
        Me.SignalType_A = New System.Windows.Forms.ComboBox()
        Me.LabelSensorASignal = New System.Windows.Forms.Label()
        Me.ResetRelay = New System.Windows.Forms.Button()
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
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ProcessOutLow = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TagNumber = New System.Windows.Forms.TextBox()
        Me.lblProcessOutUnits = New System.Windows.Forms.Label()
        Me.ProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.RelaySetpoint = New System.Windows.Forms.NumericUpDown()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LabelSetpoint = New System.Windows.Forms.Label()
        Me.RelayActions = New System.Windows.Forms.ComboBox()
        Me.LabelHyst = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.RelayHyst = New System.Windows.Forms.NumericUpDown()
        Me.lblRelayUnits2 = New System.Windows.Forms.Label()
        Me.PanelTripAction = New System.Windows.Forms.Panel()
        Me.lblRelayUnits1 = New System.Windows.Forms.Label()
        Me.PanelChBSensor = New System.Windows.Forms.Panel()
        Me.PanelControl = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ControlActiveAction = New System.Windows.Forms.ComboBox()
        Me.SignalType_B = New System.Windows.Forms.ComboBox()
        Me.lblchBsignal = New System.Windows.Forms.Label()
        Me.lblsensorbtype = New System.Windows.Forms.Label()
        Me.LabelSensorAType = New System.Windows.Forms.Label()
        Me.PanelChBLiveData = New System.Windows.Forms.Panel()
        Me.lblprocessunits4 = New System.Windows.Forms.Label()
        Me.Discrete_state = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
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
        Me.PanelData.Controls.Add(Me.Panel16)
        Me.PanelData.Controls.Add(Me.PanelChALiveData)
        Me.PanelData.Controls.Add(Me.PanelMonitor)
        Me.PanelData.Controls.Add(Me.PanelChBLiveData)
        Me.PanelData.Location = New System.Drawing.Point(6, 30)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(370, 286)
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.OutSignal)
        Me.Panel16.Location = New System.Drawing.Point(6, 6)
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
        Me.PanelChALiveData.Controls.Add(Me.Frequency_A)
        Me.PanelChALiveData.Controls.Add(Me.Label22)
        Me.PanelChALiveData.Location = New System.Drawing.Point(6, 52)
        Me.PanelChALiveData.Name = "PanelChALiveData"
        Me.PanelChALiveData.Size = New System.Drawing.Size(352, 40)
        Me.Frequency_A.Location = New System.Drawing.Point(6, 6)
        Me.Frequency_A.Name = "Frequency_A"
        Me.Frequency_A.Size = New System.Drawing.Size(160, 20)
        Me.Frequency_A.Text = "Frequency A"
        Me.Frequency_A.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(176, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 20)
        Me.Label22.AutoSize = True
        Me.PanelMonitor.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Controls.Add(Me.Label1)
        Me.PanelMonitor.Location = New System.Drawing.Point(6, 98)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(352, 102)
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
        Me.Label1.Location = New System.Drawing.Point(176, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.AutoSize = True
        Me.Panel17.Controls.Add(Me.Excitation_A)
        Me.Panel17.Controls.Add(Me.Label13)
        Me.Panel17.Location = New System.Drawing.Point(382, 30)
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
        Me.PanelChASensor.Controls.Add(Me.PresetA)
        Me.PanelChASensor.Controls.Add(Me.SetPresetA)
        Me.PanelChASensor.Controls.Add(Me.CutHigh_A)
        Me.PanelChASensor.Controls.Add(Me.CutLow_A)
        Me.PanelChASensor.Controls.Add(Me.LabelSensorAcutHigh)
        Me.PanelChASensor.Controls.Add(Me.LabelSensorAcutLow)
        Me.PanelChASensor.Controls.Add(Me.SampleTime_A)
        Me.PanelChASensor.Controls.Add(Me.LabelSensorASample)
        Me.PanelChASensor.Controls.Add(Me.SignalType_A)
        Me.PanelChASensor.Controls.Add(Me.LabelSensorASignal)
        Me.PanelChASensor.Location = New System.Drawing.Point(740, 30)
        Me.PanelChASensor.Name = "PanelChASensor"
        Me.PanelChASensor.Size = New System.Drawing.Size(352, 158)
        Me.PresetA.Location = New System.Drawing.Point(6, 6)
        Me.PresetA.Name = "PresetA"
        Me.PresetA.Size = New System.Drawing.Size(120, 20)
        Me.PresetA.DecimalPlaces = 3
        Me.PresetA.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PresetA.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.SetPresetA.Location = New System.Drawing.Point(176, 6)
        Me.SetPresetA.Name = "SetPresetA"
        Me.SetPresetA.Size = New System.Drawing.Size(160, 24)
        Me.SetPresetA.Text = "Set Preset A"
        Me.CutHigh_A.Location = New System.Drawing.Point(6, 38)
        Me.CutHigh_A.Name = "CutHigh_A"
        Me.CutHigh_A.Size = New System.Drawing.Size(120, 20)
        Me.CutHigh_A.DecimalPlaces = 3
        Me.CutHigh_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CutHigh_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.CutLow_A.Location = New System.Drawing.Point(176, 38)
        Me.CutLow_A.Name = "CutLow_A"
        Me.CutLow_A.Size = New System.Drawing.Size(120, 20)
        Me.CutLow_A.DecimalPlaces = 3
        Me.CutLow_A.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CutLow_A.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LabelSensorAcutHigh.Location = New System.Drawing.Point(6, 66)
        Me.LabelSensorAcutHigh.Name = "LabelSensorAcutHigh"
        Me.LabelSensorAcutHigh.Size = New System.Drawing.Size(160, 20)
        Me.LabelSensorAcutHigh.Text = "Sensor Acut High"
        Me.LabelSensorAcutHigh.AutoSize = True
        Me.LabelSensorAcutLow.Location = New System.Drawing.Point(176, 66)
        Me.LabelSensorAcutLow.Name = "LabelSensorAcutLow"
        Me.LabelSensorAcutLow.Size = New System.Drawing.Size(160, 20)
        Me.LabelSensorAcutLow.Text = "Sensor Acut Low"
        Me.LabelSensorAcutLow.AutoSize = True
        Me.SampleTime_A.Location = New System.Drawing.Point(6, 94)
        Me.SampleTime_A.Name = "SampleTime_A"
        Me.SampleTime_A.Size = New System.Drawing.Size(150, 21)
        Me.SampleTime_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SampleTime_A.Items.AddRange(New Object() {"Slow", "Fast"})
        Me.LabelSensorASample.Location = New System.Drawing.Point(176, 94)
        Me.LabelSensorASample.Name = "LabelSensorASample"
        Me.LabelSensorASample.Size = New System.Drawing.Size(160, 20)
        Me.LabelSensorASample.Text = "Sensor A Sample"
        Me.LabelSensorASample.AutoSize = True
        Me.SignalType_A.Location = New System.Drawing.Point(6, 123)
        Me.SignalType_A.Name = "SignalType_A"
        Me.SignalType_A.Items.AddRange(New Object() {"Standard signal"})
        Me.SignalType_A.Size = New System.Drawing.Size(150, 21)
        Me.SignalType_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LabelSensorASignal.Location = New System.Drawing.Point(176, 123)
        Me.LabelSensorASignal.Name = "LabelSensorASignal"
        Me.LabelSensorASignal.Size = New System.Drawing.Size(160, 20)
        Me.LabelSensorASignal.Text = "Sensor A Signal"
        Me.LabelSensorASignal.AutoSize = True
        Me.ResetRelay.Location = New System.Drawing.Point(6, 6)
        Me.ResetRelay.Name = "ResetRelay"
        Me.ResetRelay.Size = New System.Drawing.Size(150, 23)
        Me.ResetRelay.Text = "Reset Relay"
        Me.Panel7.Controls.Add(Me.Label44)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.SignalOutLow)
        Me.Panel7.Controls.Add(Me.BipolarVoltsOut)
        Me.Panel7.Controls.Add(Me.SignalOutHigh)
        Me.Panel7.Controls.Add(Me.VoltsOut)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.mAOut)
        Me.Panel7.Location = New System.Drawing.Point(6, 322)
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
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.ProcessOutLow)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.TagNumber)
        Me.Panel6.Controls.Add(Me.lblProcessOutUnits)
        Me.Panel6.Controls.Add(Me.ProcessOutHigh)
        Me.Panel6.Location = New System.Drawing.Point(364, 322)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(352, 124)
        Me.Label15.Location = New System.Drawing.Point(6, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 20)
        Me.Label15.AutoSize = True
        Me.ProcessOutLow.Location = New System.Drawing.Point(176, 6)
        Me.ProcessOutLow.Name = "ProcessOutLow"
        Me.ProcessOutLow.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutLow.DecimalPlaces = 3
        Me.ProcessOutLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutLow.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label5.Location = New System.Drawing.Point(6, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(176, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 62)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 20)
        Me.Label41.AutoSize = True
        Me.TagNumber.Location = New System.Drawing.Point(176, 62)
        Me.TagNumber.Name = "TagNumber"
        Me.TagNumber.Size = New System.Drawing.Size(150, 20)
        Me.lblProcessOutUnits.Location = New System.Drawing.Point(6, 90)
        Me.lblProcessOutUnits.Name = "lblProcessOutUnits"
        Me.lblProcessOutUnits.Size = New System.Drawing.Size(160, 20)
        Me.lblProcessOutUnits.Text = "Process Out Units"
        Me.lblProcessOutUnits.AutoSize = True
        Me.ProcessOutHigh.Location = New System.Drawing.Point(176, 90)
        Me.ProcessOutHigh.Name = "ProcessOutHigh"
        Me.ProcessOutHigh.Size = New System.Drawing.Size(120, 20)
        Me.ProcessOutHigh.DecimalPlaces = 3
        Me.ProcessOutHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProcessOutHigh.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.RelaySetpoint.Location = New System.Drawing.Point(176, 6)
        Me.RelaySetpoint.Name = "RelaySetpoint"
        Me.RelaySetpoint.Size = New System.Drawing.Size(120, 20)
        Me.RelaySetpoint.DecimalPlaces = 3
        Me.RelaySetpoint.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelaySetpoint.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Label75.Location = New System.Drawing.Point(6, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(160, 20)
        Me.Label75.AutoSize = True
        Me.LabelSetpoint.Location = New System.Drawing.Point(176, 37)
        Me.LabelSetpoint.Name = "LabelSetpoint"
        Me.LabelSetpoint.Size = New System.Drawing.Size(160, 20)
        Me.LabelSetpoint.Text = "Setpoint"
        Me.LabelSetpoint.AutoSize = True
        Me.RelayActions.Location = New System.Drawing.Point(6, 65)
        Me.RelayActions.Name = "RelayActions"
        Me.RelayActions.Items.AddRange(New Object() {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay"})
        Me.RelayActions.Size = New System.Drawing.Size(150, 21)
        Me.RelayActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LabelHyst.Location = New System.Drawing.Point(176, 65)
        Me.LabelHyst.Name = "LabelHyst"
        Me.LabelHyst.Size = New System.Drawing.Size(160, 20)
        Me.LabelHyst.Text = "Hyst"
        Me.LabelHyst.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 94)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(160, 20)
        Me.Label39.AutoSize = True
        Me.RelayHyst.Location = New System.Drawing.Point(176, 94)
        Me.RelayHyst.Name = "RelayHyst"
        Me.RelayHyst.Size = New System.Drawing.Size(120, 20)
        Me.RelayHyst.DecimalPlaces = 3
        Me.RelayHyst.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RelayHyst.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.lblRelayUnits2.Location = New System.Drawing.Point(6, 122)
        Me.lblRelayUnits2.Name = "lblRelayUnits2"
        Me.lblRelayUnits2.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits2.Text = "Relay Units2"
        Me.lblRelayUnits2.AutoSize = True
        Me.PanelTripAction.Controls.Add(Me.ResetRelay)
        Me.PanelTripAction.Controls.Add(Me.RelaySetpoint)
        Me.PanelTripAction.Controls.Add(Me.Label75)
        Me.PanelTripAction.Controls.Add(Me.LabelSetpoint)
        Me.PanelTripAction.Controls.Add(Me.RelayActions)
        Me.PanelTripAction.Controls.Add(Me.LabelHyst)
        Me.PanelTripAction.Controls.Add(Me.Label39)
        Me.PanelTripAction.Controls.Add(Me.RelayHyst)
        Me.PanelTripAction.Controls.Add(Me.lblRelayUnits2)
        Me.PanelTripAction.Controls.Add(Me.lblRelayUnits1)
        Me.PanelTripAction.Location = New System.Drawing.Point(722, 322)
        Me.PanelTripAction.Name = "PanelTripAction"
        Me.PanelTripAction.Size = New System.Drawing.Size(352, 156)
        Me.lblRelayUnits1.Location = New System.Drawing.Point(176, 122)
        Me.lblRelayUnits1.Name = "lblRelayUnits1"
        Me.lblRelayUnits1.Size = New System.Drawing.Size(160, 20)
        Me.lblRelayUnits1.Text = "Relay Units1"
        Me.lblRelayUnits1.AutoSize = True
        Me.PanelChBSensor.Controls.Add(Me.SignalType_B)
        Me.PanelChBSensor.Controls.Add(Me.lblchBsignal)
        Me.PanelChBSensor.Controls.Add(Me.lblsensorbtype)
        Me.PanelChBSensor.Controls.Add(Me.LabelSensorAType)
        Me.PanelChBSensor.Location = New System.Drawing.Point(6, 492)
        Me.PanelChBSensor.Name = "PanelChBSensor"
        Me.PanelChBSensor.Size = New System.Drawing.Size(352, 69)
        Me.PanelControl.Controls.Add(Me.Label8)
        Me.PanelControl.Controls.Add(Me.ControlActiveAction)
        Me.PanelControl.Location = New System.Drawing.Point(364, 492)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(352, 41)
        Me.Label8.Location = New System.Drawing.Point(6, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.AutoSize = True
        Me.ControlActiveAction.Location = New System.Drawing.Point(176, 6)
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
        Me.lblsensorbtype.Location = New System.Drawing.Point(6, 35)
        Me.lblsensorbtype.Name = "lblsensorbtype"
        Me.lblsensorbtype.Size = New System.Drawing.Size(160, 20)
        Me.lblsensorbtype.Text = "sensorbtype"
        Me.lblsensorbtype.AutoSize = True
        Me.LabelSensorAType.Location = New System.Drawing.Point(176, 35)
        Me.LabelSensorAType.Name = "LabelSensorAType"
        Me.LabelSensorAType.Size = New System.Drawing.Size(160, 20)
        Me.LabelSensorAType.Text = "Sensor A Type"
        Me.LabelSensorAType.AutoSize = True
        Me.PanelChBLiveData.Controls.Add(Me.lblprocessunits4)
        Me.PanelChBLiveData.Controls.Add(Me.Discrete_state)
        Me.PanelChBLiveData.Controls.Add(Me.Label37)
        Me.PanelChBLiveData.Location = New System.Drawing.Point(6, 206)
        Me.PanelChBLiveData.Name = "PanelChBLiveData"
        Me.PanelChBLiveData.Size = New System.Drawing.Size(352, 68)
        Me.lblprocessunits4.Location = New System.Drawing.Point(6, 6)
        Me.lblprocessunits4.Name = "lblprocessunits4"
        Me.lblprocessunits4.Size = New System.Drawing.Size(160, 20)
        Me.lblprocessunits4.Text = "processunits4"
        Me.lblprocessunits4.AutoSize = True
        Me.Discrete_state.Location = New System.Drawing.Point(176, 6)
        Me.Discrete_state.Name = "Discrete_state"
        Me.Discrete_state.Size = New System.Drawing.Size(160, 20)
        Me.Discrete_state.Text = "Discrete state"
        Me.Discrete_state.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 34)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(160, 20)
        Me.Label37.AutoSize = True
        Me.Timer2.Interval = 300
        Me.Timer3.Interval = 300
        Me.Timer4.Interval = 300
        Me.Timer5.Interval = 300
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1104, 573)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.PanelChASensor)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.PanelTripAction)
        Me.Controls.Add(Me.PanelChBSensor)
        Me.Controls.Add(Me.PanelControl)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "VALNOTRA1600F_BASIC"
        Me.Text = "VALNOTRA1600F_BASIC"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
