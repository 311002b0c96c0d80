Partial Class DM650TM
    Inherits System.Windows.Forms.Form

    ' Creates every control and lays out the toolbar, the tabs and the pieces InitializeComponentPart3/Part4 do not.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.updSensorOffsetDegF = New System.Windows.Forms.NumericUpDown()
        Me.LabelOffset = New System.Windows.Forms.Label()
        Me.updSensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.butSensorTC = New System.Windows.Forms.Button()
        Me.butSensorRTD = New System.Windows.Forms.Button()
        Me.cboTCSelection = New System.Windows.Forms.ComboBox()
        Me.cboRTDSelection = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSensorTitle = New System.Windows.Forms.Label()
        Me.Display = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbDisplayUnitF = New System.Windows.Forms.RadioButton()
        Me.rbDisplayUnitC = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label3_focus = New System.Windows.Forms.Label()
        Me.updDisplaySetpointC = New System.Windows.Forms.NumericUpDown()
        Me.lblSetpointDegC = New System.Windows.Forms.Label()
        Me.updDisplaySetpointF = New System.Windows.Forms.NumericUpDown()
        Me.lblSetpointDegF = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkBatteryAlert = New System.Windows.Forms.CheckBox()
        Me.chkRelayAlert = New System.Windows.Forms.CheckBox()
        Me.Trip = New System.Windows.Forms.TabPage()
        Me.PanelrelayA = New System.Windows.Forms.Panel()
        Me.txtRelayTitle = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.cboRelayFunctionSelection = New System.Windows.Forms.ComboBox()
        Me.lblRely1Fah = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.LowBand_A_F = New System.Windows.Forms.NumericUpDown()
        Me.lblRely1Cel = New System.Windows.Forms.Label()
        Me.DeadBand_A_F = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.HighBand_A_F = New System.Windows.Forms.NumericUpDown()
        Me.lblDeadBandA = New System.Windows.Forms.Label()
        Me.SetPoint_A_F = New System.Windows.Forms.NumericUpDown()
        Me.SetPoint_A = New System.Windows.Forms.NumericUpDown()
        Me.LowBand_A = New System.Windows.Forms.NumericUpDown()
        Me.HighBand_A = New System.Windows.Forms.NumericUpDown()
        Me.DeadBand_A = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0mV = New System.Windows.Forms.TextBox()
        Me.txtCal50mV = New System.Windows.Forms.TextBox()
        Me.ButtonCal200mV = New System.Windows.Forms.Button()
        Me.txtCal0R_GAIN8 = New System.Windows.Forms.TextBox()
        Me.txtCal499R = New System.Windows.Forms.TextBox()
        Me.ButtonCal100R = New System.Windows.Forms.Button()
        Me.ButtonCal249R = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.butClearLogData = New System.Windows.Forms.Button()
        Me.RLYA = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Deg_F = New System.Windows.Forms.Label()
        Me.butSyncClock = New System.Windows.Forms.Button()
        Me.Deg_C = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CJ = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Temperature = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PanelPreset = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.updPresetSensorF = New System.Windows.Forms.NumericUpDown()
        Me.updPresetSensorC = New System.Windows.Forms.NumericUpDown()
        Me.chkPresetInput = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ReadDate = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ReadTime = New System.Windows.Forms.Label()
        Me.butConnectionDiagram = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox()
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox()
        Me.TextBoxMsgAmb = New System.Windows.Forms.TextBox()
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox()
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelNumber0 = New System.Windows.Forms.Label()
        Me.LabelNumber10 = New System.Windows.Forms.Label()
        Me.LabelMessageHeader = New System.Windows.Forms.Label()
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox()
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox()
        Me.labelMessage11Off = New System.Windows.Forms.Label()
        Me.labelMessage11On = New System.Windows.Forms.Label()
        Me.LabelNumber11 = New System.Windows.Forms.Label()
        Me.LabelNumber9 = New System.Windows.Forms.Label()
        Me.TextBoxmessage6 = New System.Windows.Forms.TextBox()
        Me.LabelNumber8 = New System.Windows.Forms.Label()
        Me.LabelNumber7 = New System.Windows.Forms.Label()
        Me.TextBoxmessage5 = New System.Windows.Forms.TextBox()
        Me.LabelNumber6 = New System.Windows.Forms.Label()
        Me.TextBoxmessage4 = New System.Windows.Forms.TextBox()
        Me.LabelNumber5 = New System.Windows.Forms.Label()
        Me.TextBoxmessage3 = New System.Windows.Forms.TextBox()
        Me.LabelNumber4 = New System.Windows.Forms.Label()
        Me.TextBoxmessage2 = New System.Windows.Forms.TextBox()
        Me.LabelNumber3 = New System.Windows.Forms.Label()
        Me.TextBoxmessage1 = New System.Windows.Forms.TextBox()
        Me.LabelNumber1 = New System.Windows.Forms.Label()
        Me.LabelNumber2 = New System.Windows.Forms.Label()
        Me.TextBoxmessage0 = New System.Windows.Forms.TextBox()
        Me.LabelNumberHeader = New System.Windows.Forms.Label()
        Me.lblRelayMessage = New System.Windows.Forms.Label()
        Me.SensorPanel = New System.Windows.Forms.Panel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ReadSetup = New System.Windows.Forms.Button()
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.clrMaxMin = New System.Windows.Forms.Button()
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Contact = New System.Windows.Forms.TextBox()
        Me.Tag_No = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ReadTagButton = New System.Windows.Forms.Button()
        Me.SetTagContactButton = New System.Windows.Forms.Button()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.SetPassKeyButton = New System.Windows.Forms.Button()
        Me.chkAdvancedMode = New System.Windows.Forms.CheckBox()
        Me.LabelDisplayMenu = New System.Windows.Forms.Label()
        Me.ResetRangesButton = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.RangedTablePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxMsgA0 = New System.Windows.Forms.ComboBox()
        Me.LabelCopyRange5 = New System.Windows.Forms.Label()
        Me.LabelCopyRange4 = New System.Windows.Forms.Label()
        Me.LabelCopyRange3 = New System.Windows.Forms.Label()
        Me.LabelCopyRange2 = New System.Windows.Forms.Label()
        Me.LabelCopyRange1 = New System.Windows.Forms.Label()
        Me.LabelCopyRange0 = New System.Windows.Forms.Label()
        Me.NumericUpDownRange7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange1 = New System.Windows.Forms.NumericUpDown()
        Me.lblRange7 = New System.Windows.Forms.Label()
        Me.lblRange5 = New System.Windows.Forms.Label()
        Me.lblRange4 = New System.Windows.Forms.Label()
        Me.lblRange3 = New System.Windows.Forms.Label()
        Me.lblRange2 = New System.Windows.Forms.Label()
        Me.lblRange0 = New System.Windows.Forms.Label()
        Me.ComboBoxMsgB7 = New System.Windows.Forms.ComboBox()
        Me.lblRange1 = New System.Windows.Forms.Label()
        Me.ComboBoxMsgA7 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB6 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA6 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB5 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA5 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgA1 = New System.Windows.Forms.ComboBox()
        Me.CheckBoxAlert7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert0 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAlert1 = New System.Windows.Forms.CheckBox()
        Me.lblRange6 = New System.Windows.Forms.Label()
        Me.ComboBoxMsgB1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMsgB0 = New System.Windows.Forms.ComboBox()
        Me.LabelCopyRange6 = New System.Windows.Forms.Label()
        Me.LabelMsgBHeader = New System.Windows.Forms.Label()
        Me.LabelMsgAHeader = New System.Windows.Forms.Label()
        Me.LabelAlertHeader = New System.Windows.Forms.Label()
        Me.LabelRangeHeader = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button()
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button()
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox()
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox()
        Me.signal_read = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mVSignal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.OhmsSignal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Set_RTD = New System.Windows.Forms.Button()
        Me.SetmV = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbSensorHigh = New System.Windows.Forms.RadioButton()
        Me.rbSensorLow = New System.Windows.Forms.RadioButton()
        Me.LabelRly1Dia = New System.Windows.Forms.Label()
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label()
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox()
        Me.NumericUpDownRange1_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange2_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange3_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange4_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange5_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange6_F = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange7_F = New System.Windows.Forms.NumericUpDown()
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSignalRangeLow_F = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeHigh_F = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Resolution_2 = New System.Windows.Forms.RadioButton()
        Me.Resolution_1 = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ButtonDisplayTest = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.Display)
        Me.TabControl1.Controls.Add(Me.Trip)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(951, 484)
        '
        'Sensor
        '
        Me.Sensor.Controls.Add(Me.SensorPanel)
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Size = New System.Drawing.Size(943, 455)
        Me.Sensor.Text = "Sensor Options"
        '
        'Display
        '
        Me.Display.Controls.Add(Me.PanelProfile)
        Me.Display.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Display.Location = New System.Drawing.Point(4, 25)
        Me.Display.Name = "Display"
        Me.Display.Size = New System.Drawing.Size(943, 455)
        Me.Display.Text = "Basic Display Options"
        '
        'Trip
        '
        Me.Trip.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Trip.Location = New System.Drawing.Point(4, 25)
        Me.Trip.Name = "Trip"
        Me.Trip.Size = New System.Drawing.Size(943, 455)
        Me.Trip.Text = "Relay Options"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(943, 455)
        Me.TabPage1.Text = "Advanced Display Options"
        '
        'SensorPanel
        '
        Me.SensorPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SensorPanel.Name = "SensorPanel"
        '
        'PanelProfile
        '
        Me.PanelProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProfile.Name = "PanelProfile"
        Me.SensorPanel.Controls.Add(Me.lblSensorTitle)
        '
        'lblSensorTitle
        '
        Me.lblSensorTitle.Location = New System.Drawing.Point(21, 6)
        Me.lblSensorTitle.Name = "lblSensorTitle"
        Me.lblSensorTitle.Size = New System.Drawing.Size(400, 20)
        Me.lblSensorTitle.Text = "Sensor :"
        Me.SensorPanel.Controls.Add(Me.Panel10)
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.cboRTDSelection)
        Me.Panel10.Controls.Add(Me.butSensorRTD)
        Me.Panel10.Controls.Add(Me.cboTCSelection)
        Me.Panel10.Controls.Add(Me.butSensorTC)
        Me.Panel10.Location = New System.Drawing.Point(21, 32)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(890, 42)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorPanel.Controls.Add(Me.Panel12)
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.LabelOffset)
        Me.Panel12.Controls.Add(Me.updSensorOffset)
        Me.Panel12.Controls.Add(Me.updSensorOffsetDegF)
        Me.Panel12.Controls.Add(Me.butConnectionDiagram)
        Me.Panel12.Location = New System.Drawing.Point(21, 86)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(890, 42)
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorPanel.Controls.Add(Me.GroupBox1)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbSensorLow)
        Me.GroupBox1.Controls.Add(Me.rbSensorHigh)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(890, 42)
        Me.SensorPanel.Controls.Add(Me.PanelPreset)
        '
        'PanelPreset
        '
        Me.PanelPreset.Controls.Add(Me.chkPresetInput)
        Me.PanelPreset.Controls.Add(Me.updPresetSensorC)
        Me.PanelPreset.Controls.Add(Me.updPresetSensorF)
        Me.PanelPreset.Location = New System.Drawing.Point(21, 194)
        Me.PanelPreset.Name = "PanelPreset"
        Me.PanelPreset.Size = New System.Drawing.Size(890, 42)
        Me.PanelPreset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorPanel.Controls.Add(Me.Panel1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow_F)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh_F)
        Me.Panel1.Location = New System.Drawing.Point(21, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(890, 42)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'cboRTDSelection
        '
        Me.cboRTDSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTDSelection.Items.AddRange(New Object() {"PT100", "NI100", "NI120", "CU53", "CU100", ""})
        '
        'cboTCSelection
        '
        Me.cboTCSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTCSelection.Items.AddRange(New Object() {"Type_K", "Type_J", "Type_N", "Type_E", "Type_T", "Type_R", "Type_S", "Type_L", "Type_U", "Type_B", "Type_C", "Type_D", "Type_G", "Library"})
        '
        'cboRelayFunctionSelection
        '
        Me.cboRelayFunctionSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelayFunctionSelection.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (T > Setpoint = On)", "HIGH CONTROL   (T > Setpoint = Off)", "LOW ALARM         (T < Setpoint = On)", "LOW CONTROL    (T < Setpoint = Off)", "BAND  INSIDE       (T Inside Band =  On)", "BAND  OUTSIDE   (T Outside Band = On)", "LATCHED HIGH ALARM        (T > Setpoint = On)", "LATCHED HIGH CONTROL   (T > Setpoint = Off)", "LATCHED LOW ALARM         (T < Setpoint = On)", "LATCHED LOW CONTROL    (T < Setpoint = Off)", "LATCHED BAND  INSIDE       (T Inside Band =  On)", "LATCHED BAND  OUTSIDE   (T Outside Band = On)"})
        '
        'updSensorOffset
        '
        Me.updSensorOffset.DecimalPlaces = 2
        Me.updSensorOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.updSensorOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        '
        'updSensorOffsetDegF
        '
        Me.updSensorOffsetDegF.DecimalPlaces = 2
        Me.updSensorOffsetDegF.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.updSensorOffsetDegF.Minimum = New Decimal(New Integer() {18, 0, 0, -2147483648})
        '
        'updPresetSensorC
        '
        Me.updPresetSensorC.DecimalPlaces = 1
        Me.updPresetSensorC.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.updPresetSensorC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.updPresetSensorC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        '
        'updPresetSensorF
        '
        Me.updPresetSensorF.DecimalPlaces = 2
        Me.updPresetSensorF.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.updPresetSensorF.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.updPresetSensorF.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.PanelProfile.Controls.Add(Me.Panel9)
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.rbDisplayUnitC)
        Me.Panel9.Controls.Add(Me.rbDisplayUnitF)
        Me.Panel9.Location = New System.Drawing.Point(21, 10)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(890, 42)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProfile.Controls.Add(Me.Panel2)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblSetpointDegC)
        Me.Panel2.Controls.Add(Me.updDisplaySetpointC)
        Me.Panel2.Controls.Add(Me.lblSetpointDegF)
        Me.Panel2.Controls.Add(Me.updDisplaySetpointF)
        Me.Panel2.Location = New System.Drawing.Point(21, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(890, 42)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProfile.Controls.Add(Me.Panel14)
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.chkBatteryAlert)
        Me.Panel14.Controls.Add(Me.chkRelayAlert)
        Me.Panel14.Controls.Add(Me.Resolution_1)
        Me.Panel14.Controls.Add(Me.Resolution_2)
        Me.Panel14.Location = New System.Drawing.Point(21, 118)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(890, 42)
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'updDisplaySetpointC
        '
        Me.updDisplaySetpointC.DecimalPlaces = 1
        Me.updDisplaySetpointC.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.updDisplaySetpointC.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        '
        'updDisplaySetpointF
        '
        Me.updDisplaySetpointF.DecimalPlaces = 1
        Me.updDisplaySetpointF.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.updDisplaySetpointF.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Trip.Controls.Add(Me.PanelrelayA)
        Me.Trip.Controls.Add(Me.LabelRly1Dia)
        Me.Trip.Controls.Add(Me.LabelRlyKeyDia)
        Me.Trip.Controls.Add(Me.PictureBoxRly1Dia)
        Me.Trip.Controls.Add(Me.PictureBoxRlyKeyDia)
        '
        'PanelrelayA
        '
        Me.PanelrelayA.Controls.Add(Me.txtRelayTitle)
        Me.PanelrelayA.Controls.Add(Me.cboRelayFunctionSelection)
        Me.PanelrelayA.Controls.Add(Me.lblSetpointA)
        Me.PanelrelayA.Controls.Add(Me.SetPoint_A)
        Me.PanelrelayA.Controls.Add(Me.SetPoint_A_F)
        Me.PanelrelayA.Controls.Add(Me.lblHighBandA)
        Me.PanelrelayA.Controls.Add(Me.HighBand_A)
        Me.PanelrelayA.Controls.Add(Me.HighBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.lblDeadBandA)
        Me.PanelrelayA.Controls.Add(Me.DeadBand_A)
        Me.PanelrelayA.Controls.Add(Me.DeadBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.LowBand_A)
        Me.PanelrelayA.Controls.Add(Me.LowBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.lblRely1Cel)
        Me.PanelrelayA.Controls.Add(Me.lblRely1Fah)
        Me.PanelrelayA.Location = New System.Drawing.Point(54, 67)
        Me.PanelrelayA.Name = "PanelrelayA"
        Me.PanelrelayA.Size = New System.Drawing.Size(367, 155)
        '
        'txtRelayTitle
        '
        Me.txtRelayTitle.Location = New System.Drawing.Point(6, 6)
        Me.txtRelayTitle.Name = "txtRelayTitle"
        Me.txtRelayTitle.Size = New System.Drawing.Size(200, 22)
        '
        'cboRelayFunctionSelection
        '
        Me.cboRelayFunctionSelection.Location = New System.Drawing.Point(220, 6)
        Me.cboRelayFunctionSelection.Name = "cboRelayFunctionSelection"
        Me.cboRelayFunctionSelection.Size = New System.Drawing.Size(400, 24)
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(13, 63)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 22)
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SetPoint_A
        '
        Me.SetPoint_A.DecimalPlaces = 1
        Me.SetPoint_A.Location = New System.Drawing.Point(109, 64)
        Me.SetPoint_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint_A.Name = "SetPoint_A"
        Me.SetPoint_A.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetPoint_A_F
        '
        Me.SetPoint_A_F.DecimalPlaces = 2
        Me.SetPoint_A_F.Location = New System.Drawing.Point(243, 65)
        Me.SetPoint_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.SetPoint_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.SetPoint_A_F.Name = "SetPoint_A_F"
        Me.SetPoint_A_F.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(13, 93)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(94, 22)
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HighBand_A
        '
        Me.HighBand_A.DecimalPlaces = 1
        Me.HighBand_A.Location = New System.Drawing.Point(109, 64)
        Me.HighBand_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand_A.Name = "HighBand_A"
        Me.HighBand_A.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand_A_F
        '
        Me.HighBand_A_F.DecimalPlaces = 2
        Me.HighBand_A_F.Location = New System.Drawing.Point(243, 64)
        Me.HighBand_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.HighBand_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.HighBand_A_F.Name = "HighBand_A_F"
        Me.HighBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Location = New System.Drawing.Point(3, 122)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(100, 20)
        Me.lblDeadBandA.Text = "Dead Band :"
        '
        'DeadBand_A
        '
        Me.DeadBand_A.DecimalPlaces = 1
        Me.DeadBand_A.Location = New System.Drawing.Point(109, 120)
        Me.DeadBand_A.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand_A.Name = "DeadBand_A"
        Me.DeadBand_A.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DeadBand_A_F
        '
        Me.DeadBand_A_F.DecimalPlaces = 2
        Me.DeadBand_A_F.Location = New System.Drawing.Point(247, 121)
        Me.DeadBand_A_F.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.DeadBand_A_F.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.DeadBand_A_F.Name = "DeadBand_A_F"
        Me.DeadBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeadBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'LowBand_A
        '
        Me.LowBand_A.DecimalPlaces = 1
        Me.LowBand_A.Location = New System.Drawing.Point(109, 92)
        Me.LowBand_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand_A.Name = "LowBand_A"
        Me.LowBand_A.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LowBand_A_F
        '
        Me.LowBand_A_F.DecimalPlaces = 2
        Me.LowBand_A_F.Location = New System.Drawing.Point(247, 93)
        Me.LowBand_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.LowBand_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.LowBand_A_F.Name = "LowBand_A_F"
        Me.LowBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblRely1Cel
        '
        Me.lblRely1Cel.Location = New System.Drawing.Point(109, 40)
        Me.lblRely1Cel.Name = "lblRely1Cel"
        Me.lblRely1Cel.Size = New System.Drawing.Size(116, 20)
        Me.lblRely1Cel.Text = "°C"
        '
        'lblRely1Fah
        '
        Me.lblRely1Fah.Location = New System.Drawing.Point(243, 40)
        Me.lblRely1Fah.Name = "lblRely1Fah"
        Me.lblRely1Fah.Size = New System.Drawing.Size(116, 20)
        Me.lblRely1Fah.Text = "°F"
        '
        'LabelRly1Dia
        '
        Me.LabelRly1Dia.Location = New System.Drawing.Point(265, 226)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.Text = "Relay  Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRlyKeyDia
        '
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(610, 226)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(112, 26)
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxRly1Dia
        '
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(269, 257)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBoxRlyKeyDia
        '
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(610, 257)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TabPage1.Controls.Add(Me.chkAdvancedMode)
        Me.TabPage1.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Controls.Add(Me.ResetRangesButton)
        Me.TabPage1.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage1.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage1.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage1.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage1.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage1.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage1.Controls.Add(Me.LabelNumber0)
        Me.TabPage1.Controls.Add(Me.LabelNumber1)
        Me.TabPage1.Controls.Add(Me.LabelNumber2)
        Me.TabPage1.Controls.Add(Me.LabelNumber3)
        Me.TabPage1.Controls.Add(Me.LabelNumber4)
        Me.TabPage1.Controls.Add(Me.LabelNumber5)
        Me.TabPage1.Controls.Add(Me.LabelNumber6)
        Me.TabPage1.Controls.Add(Me.LabelNumber7)
        Me.TabPage1.Controls.Add(Me.LabelNumber8)
        Me.TabPage1.Controls.Add(Me.LabelNumber9)
        Me.TabPage1.Controls.Add(Me.LabelNumber10)
        Me.TabPage1.Controls.Add(Me.LabelNumber11)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage1.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage1.Controls.Add(Me.TextBoxMsgDisplay)
        Me.TabPage1.Controls.Add(Me.TextBoxTimeDateNow)
        Me.TabPage1.Controls.Add(Me.TextBoxMsgAmb)
        Me.TabPage1.Controls.Add(Me.lblRelayMessage)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage1.Controls.Add(Me.labelMessage11On)
        Me.TabPage1.Controls.Add(Me.labelMessage11Off)
        Me.TabPage1.Controls.Add(Me.AlertMessageCheckBox)
        ' The relay on/off message choices, as on DM670TM.
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        '
        'NumericUpDownRange1_F .. NumericUpDownRange7_F (over the °C boxes of the range table)
        '
        Me.Panel8.Controls.Add(Me.NumericUpDownRange1_F)
        Me.NumericUpDownRange1_F.DecimalPlaces = 1
        Me.NumericUpDownRange1_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange1_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange1_F.Name = "NumericUpDownRange1_F"
        Me.NumericUpDownRange1_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1_F.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownRange1_F.Location = New System.Drawing.Point(4, 43)
        Me.NumericUpDownRange1_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange1_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange2_F)
        Me.NumericUpDownRange2_F.DecimalPlaces = 1
        Me.NumericUpDownRange2_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange2_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange2_F.Name = "NumericUpDownRange2_F"
        Me.NumericUpDownRange2_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2_F.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownRange2_F.Location = New System.Drawing.Point(4, 82)
        Me.NumericUpDownRange2_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange2_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange3_F)
        Me.NumericUpDownRange3_F.DecimalPlaces = 1
        Me.NumericUpDownRange3_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange3_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange3_F.Name = "NumericUpDownRange3_F"
        Me.NumericUpDownRange3_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3_F.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDownRange3_F.Location = New System.Drawing.Point(4, 121)
        Me.NumericUpDownRange3_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange3_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange4_F)
        Me.NumericUpDownRange4_F.DecimalPlaces = 1
        Me.NumericUpDownRange4_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange4_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange4_F.Name = "NumericUpDownRange4_F"
        Me.NumericUpDownRange4_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4_F.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRange4_F.Location = New System.Drawing.Point(4, 160)
        Me.NumericUpDownRange4_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange4_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange5_F)
        Me.NumericUpDownRange5_F.DecimalPlaces = 1
        Me.NumericUpDownRange5_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange5_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange5_F.Name = "NumericUpDownRange5_F"
        Me.NumericUpDownRange5_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5_F.Value = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownRange5_F.Location = New System.Drawing.Point(4, 199)
        Me.NumericUpDownRange5_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange5_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange6_F)
        Me.NumericUpDownRange6_F.DecimalPlaces = 1
        Me.NumericUpDownRange6_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange6_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange6_F.Name = "NumericUpDownRange6_F"
        Me.NumericUpDownRange6_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6_F.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownRange6_F.Location = New System.Drawing.Point(4, 238)
        Me.NumericUpDownRange6_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange6_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange7_F)
        Me.NumericUpDownRange7_F.DecimalPlaces = 1
        Me.NumericUpDownRange7_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange7_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange7_F.Name = "NumericUpDownRange7_F"
        Me.NumericUpDownRange7_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange7_F.Location = New System.Drawing.Point(4, 277)
        Me.NumericUpDownRange7_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange7_F.BringToFront()
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        '
        'DM650TM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1124, 595)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "DM650TM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650TM - SMART DISPLAY"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
