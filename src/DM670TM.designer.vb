Partial Class DM670TM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM670TM))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ReadDate = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ReadTime = New System.Windows.Forms.Label()
        Me.RLYB = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.RLYA = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Deg_F = New System.Windows.Forms.Label()
        Me.SyncClock = New System.Windows.Forms.Button()
        Me.Deg_C = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CJ = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Temperature = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ClearLogData = New System.Windows.Forms.Button()
        Me.ResetLatchedRelays = New System.Windows.Forms.Button()
        Me.OhmsSignal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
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
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.TextBoxPassword = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cbo_I_phone = New System.Windows.Forms.ComboBox()
        Me.SetmV = New System.Windows.Forms.Button()
        Me.Set_RTD = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mVSignal = New System.Windows.Forms.Label()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0mV = New System.Windows.Forms.TextBox()
        Me.txtCal50mV = New System.Windows.Forms.TextBox()
        Me.ButtonCal200mV = New System.Windows.Forms.Button()
        Me.txtCal0R_GAIN8 = New System.Windows.Forms.TextBox()
        Me.txtCal499R = New System.Windows.Forms.TextBox()
        Me.ButtonCal0R = New System.Windows.Forms.Button()
        Me.ButtonCal249R = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.PanelSensorConfig = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonSensorHigh = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSensorLow = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSignalRangeLow_F = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeHigh_F = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonConDiagram = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.SensorOffset_degF = New System.Windows.Forms.NumericUpDown()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.LabelOffset = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdTC = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdRTD = New System.Windows.Forms.Button()
        Me.cboRTD = New System.Windows.Forms.ComboBox()
        Me.cboTC = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.PanelPreset = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PresetSensorF = New System.Windows.Forms.NumericUpDown()
        Me.presetSensorC = New System.Windows.Forms.NumericUpDown()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.Trip = New System.Windows.Forms.TabPage()
        Me.PictureBoxRlyKeyDiaLatched = New System.Windows.Forms.PictureBox()
        Me.LabelRly2Dia = New System.Windows.Forms.Label()
        Me.LabelRly1Dia = New System.Windows.Forms.Label()
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label()
        Me.Panelrelayb = New System.Windows.Forms.Panel()
        Me.RelayB_Title = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.lblRely2Fah = New System.Windows.Forms.Label()
        Me.lblSetpointb = New System.Windows.Forms.Label()
        Me.LowBand_B_F = New System.Windows.Forms.NumericUpDown()
        Me.lblRely2Cel = New System.Windows.Forms.Label()
        Me.DeadBand_B_F = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandb = New System.Windows.Forms.Label()
        Me.HighBand_B_F = New System.Windows.Forms.NumericUpDown()
        Me.lblDeadBandb = New System.Windows.Forms.Label()
        Me.SetPoint_B_F = New System.Windows.Forms.NumericUpDown()
        Me.HighBand_B = New System.Windows.Forms.NumericUpDown()
        Me.LowBand_B = New System.Windows.Forms.NumericUpDown()
        Me.SetPoint_b = New System.Windows.Forms.NumericUpDown()
        Me.DeadBand_B = New System.Windows.Forms.NumericUpDown()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.cboRelay_B_Action = New System.Windows.Forms.ComboBox()
        Me.cboRelay_A_Action = New System.Windows.Forms.ComboBox()
        Me.PanelrelayA = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RelayA_title = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.LowBand_A_F = New System.Windows.Forms.NumericUpDown()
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
        Me.PictureBoxRly2Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox()
        Me.DisplayMode = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.max_buttons_off = New System.Windows.Forms.RadioButton()
        Me.MaxMinAvgDate = New System.Windows.Forms.RadioButton()
        Me.MaxMin = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Relay_button_off = New System.Windows.Forms.RadioButton()
        Me.Relay_on_timestamp = New System.Windows.Forms.RadioButton()
        Me.Relay_button = New System.Windows.Forms.RadioButton()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.display_bias = New System.Windows.Forms.NumericUpDown()
        Me.lblSetpointDegC = New System.Windows.Forms.Label()
        Me.display_bias_F = New System.Windows.Forms.NumericUpDown()
        Me.lblSetpointDegF = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.RadioButton_degC = New System.Windows.Forms.RadioButton()
        Me.RadioButton_degF = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TripAlert = New System.Windows.Forms.CheckBox()
        Me.PanelAvgLog = New System.Windows.Forms.Panel()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.NoAvgReadings = New System.Windows.Forms.NumericUpDown()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cboAvgLogUpdateRate = New System.Windows.Forms.ComboBox()
        Me.AdvancedMessage = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.NumericUpDownRange7_F = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDownRange6_F = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBoxrelaymessage_on_B = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownRange5_F = New System.Windows.Forms.NumericUpDown()
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.labelMessage12Off = New System.Windows.Forms.Label()
        Me.NumericUpDownRange4_F = New System.Windows.Forms.NumericUpDown()
        Me.labelMessage12On = New System.Windows.Forms.Label()
        Me.ComboBoxrelaymessage_off_B = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownRange3_F = New System.Windows.Forms.NumericUpDown()
        Me.lblRelayBMessage = New System.Windows.Forms.Label()
        Me.LabelNumber12 = New System.Windows.Forms.Label()
        Me.NumericUpDownRange2_F = New System.Windows.Forms.NumericUpDown()
        Me.ResetRangesButton = New System.Windows.Forms.Button()
        Me.NumericUpDownRange1_F = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox()
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox()
        Me.labelMessage11Off = New System.Windows.Forms.Label()
        Me.labelMessage11On = New System.Windows.Forms.Label()
        Me.lblRelayMessage = New System.Windows.Forms.Label()
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox()
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox()
        Me.TextBoxMsgAmb = New System.Windows.Forms.TextBox()
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox()
        Me.LabelNumber0 = New System.Windows.Forms.Label()
        Me.LabelNumber10 = New System.Windows.Forms.Label()
        Me.LabelMessageHeader = New System.Windows.Forms.Label()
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
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelDisplayMenu = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.RangedTablePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxMsgA0 = New System.Windows.Forms.ComboBox()
        Me.LabelCopyRange5 = New System.Windows.Forms.Label()
        Me.LabelCopyRange4 = New System.Windows.Forms.Label()
        Me.LabelCopyRange3 = New System.Windows.Forms.Label()
        Me.LabelCopyRange2 = New System.Windows.Forms.Label()
        Me.LabelCopyRange1 = New System.Windows.Forms.Label()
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
        Me.LabelCopyRange0 = New System.Windows.Forms.Label()
        Me.LabelMsgBHeader = New System.Windows.Forms.Label()
        Me.LabelMsgAHeader = New System.Windows.Forms.Label()
        Me.LabelAlertHeader = New System.Windows.Forms.Label()
        Me.LabelRangeHeader = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button()
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button()
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox()
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SetPassKeyButton = New System.Windows.Forms.Button()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.SetTagContactButton = New System.Windows.Forms.Button()
        Me.ReadTagButton = New System.Windows.Forms.Button()
        Me.Tag_No = New System.Windows.Forms.TextBox()
        Me.Contact = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.clrMaxMin = New System.Windows.Forms.Button()
        Me.ReadSetup = New System.Windows.Forms.Button()
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.PanelSensorConfig.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SensorOffset_degF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.PanelPreset.SuspendLayout()
        CType(Me.PresetSensorF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.presetSensorC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Trip.SuspendLayout()
        CType(Me.PictureBoxRlyKeyDiaLatched, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrelayb.SuspendLayout()
        CType(Me.LowBand_B_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand_B_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand_B_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPoint_B_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPoint_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand_B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelrelayA.SuspendLayout()
        CType(Me.LowBand_A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand_A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand_A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPoint_A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetPoint_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRly2Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayMode.SuspendLayout()
        Me.PanelProfile.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.display_bias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.display_bias_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelAvgLog.SuspendLayout()
        CType(Me.NoAvgReadings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AdvancedMessage.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.NumericUpDownRange7_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.RangedTablePanel.SuspendLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.RLYB)
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Controls.Add(Me.RLYA)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.Deg_F)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.Deg_C)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.CJ)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Temperature)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(960, 53)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(157, 455)
        Me.Panel3.TabIndex = 185
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.CausesValidation = False
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(1, 337)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 18)
        Me.Label18.TabIndex = 410
        Me.Label18.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(10, 357)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(134, 25)
        Me.ReadDate.TabIndex = 409
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(1, 289)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 18)
        Me.Label19.TabIndex = 408
        Me.Label19.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(10, 309)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(134, 25)
        Me.ReadTime.TabIndex = 407
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RLYB
        '
        Me.RLYB.BackColor = System.Drawing.Color.White
        Me.RLYB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RLYB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RLYB.ForeColor = System.Drawing.Color.Black
        Me.RLYB.Location = New System.Drawing.Point(10, 261)
        Me.RLYB.Name = "RLYB"
        Me.RLYB.Size = New System.Drawing.Size(134, 25)
        Me.RLYB.TabIndex = 401
        Me.RLYB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(1, 241)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(74, 18)
        Me.Label85.TabIndex = 400
        Me.Label85.Text = "Relay 2 :"
        '
        'RLYA
        '
        Me.RLYA.BackColor = System.Drawing.Color.White
        Me.RLYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RLYA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RLYA.ForeColor = System.Drawing.Color.Black
        Me.RLYA.Location = New System.Drawing.Point(10, 213)
        Me.RLYA.Name = "RLYA"
        Me.RLYA.Size = New System.Drawing.Size(134, 25)
        Me.RLYA.TabIndex = 399
        Me.RLYA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(1, 193)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(74, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay 1 :"
        '
        'Deg_F
        '
        Me.Deg_F.BackColor = System.Drawing.Color.White
        Me.Deg_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Deg_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deg_F.ForeColor = System.Drawing.Color.Black
        Me.Deg_F.Location = New System.Drawing.Point(10, 155)
        Me.Deg_F.Name = "Deg_F"
        Me.Deg_F.Size = New System.Drawing.Size(134, 25)
        Me.Deg_F.TabIndex = 154
        Me.Deg_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(10, 405)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(134, 25)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        '
        'Deg_C
        '
        Me.Deg_C.BackColor = System.Drawing.Color.White
        Me.Deg_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Deg_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deg_C.ForeColor = System.Drawing.Color.Black
        Me.Deg_C.Location = New System.Drawing.Point(10, 126)
        Me.Deg_C.Name = "Deg_C"
        Me.Deg_C.Size = New System.Drawing.Size(134, 25)
        Me.Deg_C.TabIndex = 153
        Me.Deg_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Display :"
        '
        'CJ
        '
        Me.CJ.BackColor = System.Drawing.Color.White
        Me.CJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CJ.ForeColor = System.Drawing.Color.Black
        Me.CJ.Location = New System.Drawing.Point(10, 69)
        Me.CJ.Name = "CJ"
        Me.CJ.Size = New System.Drawing.Size(134, 25)
        Me.CJ.TabIndex = 151
        Me.CJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 18)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "Ambient :"
        '
        'Temperature
        '
        Me.Temperature.BackColor = System.Drawing.Color.White
        Me.Temperature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temperature.ForeColor = System.Drawing.Color.Black
        Me.Temperature.Location = New System.Drawing.Point(10, 21)
        Me.Temperature.Name = "Temperature"
        Me.Temperature.Size = New System.Drawing.Size(134, 25)
        Me.Temperature.TabIndex = 149
        Me.Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Sensor :"
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(183, 11)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(134, 25)
        Me.ClearLogData.TabIndex = 402
        Me.ClearLogData.Text = "Clear Log Data"
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'ResetLatchedRelays
        '
        Me.ResetLatchedRelays.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ResetLatchedRelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ResetLatchedRelays.Location = New System.Drawing.Point(767, 228)
        Me.ResetLatchedRelays.Name = "ResetLatchedRelays"
        Me.ResetLatchedRelays.Size = New System.Drawing.Size(126, 25)
        Me.ResetLatchedRelays.TabIndex = 388
        Me.ResetLatchedRelays.Text = "Reset Relays"
        Me.ResetLatchedRelays.UseVisualStyleBackColor = False
        '
        'OhmsSignal
        '
        Me.OhmsSignal.BackColor = System.Drawing.Color.White
        Me.OhmsSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OhmsSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OhmsSignal.ForeColor = System.Drawing.Color.Black
        Me.OhmsSignal.Location = New System.Drawing.Point(625, 6)
        Me.OhmsSignal.Name = "OhmsSignal"
        Me.OhmsSignal.Size = New System.Drawing.Size(86, 25)
        Me.OhmsSignal.TabIndex = 146
        Me.OhmsSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(526, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "ohms Signal"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.Help, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1124, 25)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration" &
    " from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the c" &
    "onfiguration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved" &
    " configuration."
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.Color.Red
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out of sync."
        Me.ToolStripWarning.Visible = False
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains the instructions."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current c" &
    "onfiguration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file in" &
    "to the editor."
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.TextBoxPassword)
        Me.PanelCal.Controls.Add(Me.Label67)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(4, 514)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1113, 74)
        Me.PanelCal.TabIndex = 193
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.BackColor = System.Drawing.Color.White
        Me.TextBoxPassword.Location = New System.Drawing.Point(951, 47)
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.Size = New System.Drawing.Size(151, 20)
        Me.TextBoxPassword.TabIndex = 243
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label67.Location = New System.Drawing.Point(866, 47)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(79, 21)
        Me.Label67.TabIndex = 242
        Me.Label67.Text = "Password:"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.cbo_I_phone)
        Me.Panel7.Controls.Add(Me.SetmV)
        Me.Panel7.Controls.Add(Me.Set_RTD)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.mVSignal)
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.OhmsSignal)
        Me.Panel7.Controls.Add(Me.txtCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal50mV)
        Me.Panel7.Controls.Add(Me.ButtonCal200mV)
        Me.Panel7.Controls.Add(Me.txtCal0R_GAIN8)
        Me.Panel7.Controls.Add(Me.txtCal499R)
        Me.Panel7.Controls.Add(Me.ButtonCal0R)
        Me.Panel7.Controls.Add(Me.ButtonCal249R)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(848, 65)
        Me.Panel7.TabIndex = 241
        '
        'cbo_I_phone
        '
        Me.cbo_I_phone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_I_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_I_phone.FormattingEnabled = True
        Me.cbo_I_phone.Items.AddRange(New Object() {"Android", "I Phone"})
        Me.cbo_I_phone.Location = New System.Drawing.Point(732, 34)
        Me.cbo_I_phone.Name = "cbo_I_phone"
        Me.cbo_I_phone.Size = New System.Drawing.Size(111, 24)
        Me.cbo_I_phone.TabIndex = 267
        '
        'SetmV
        '
        Me.SetmV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetmV.Location = New System.Drawing.Point(262, 7)
        Me.SetmV.Name = "SetmV"
        Me.SetmV.Size = New System.Drawing.Size(45, 39)
        Me.SetmV.TabIndex = 243
        Me.SetmV.Text = "mV"
        Me.SetmV.UseVisualStyleBackColor = False
        '
        'Set_RTD
        '
        Me.Set_RTD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Set_RTD.Location = New System.Drawing.Point(12, 5)
        Me.Set_RTD.Name = "Set_RTD"
        Me.Set_RTD.Size = New System.Drawing.Size(45, 39)
        Me.Set_RTD.TabIndex = 242
        Me.Set_RTD.Text = "RTD"
        Me.Set_RTD.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Location = New System.Drawing.Point(732, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 22)
        Me.Button1.TabIndex = 239
        Me.Button1.Text = "READ SIGNALS"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label6.Location = New System.Drawing.Point(526, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 16)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "mV Signal"
        '
        'mVSignal
        '
        Me.mVSignal.BackColor = System.Drawing.Color.White
        Me.mVSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mVSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mVSignal.ForeColor = System.Drawing.Color.Black
        Me.mVSignal.Location = New System.Drawing.Point(625, 36)
        Me.mVSignal.Name = "mVSignal"
        Me.mVSignal.Size = New System.Drawing.Size(86, 25)
        Me.mVSignal.TabIndex = 148
        Me.mVSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal0mV.Location = New System.Drawing.Point(313, 6)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(89, 26)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0mV
        '
        Me.txtCal0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0mV.Location = New System.Drawing.Point(425, 8)
        Me.txtCal0mV.Name = "txtCal0mV"
        Me.txtCal0mV.Size = New System.Drawing.Size(85, 20)
        Me.txtCal0mV.TabIndex = 123
        '
        'txtCal50mV
        '
        Me.txtCal50mV.BackColor = System.Drawing.Color.White
        Me.txtCal50mV.Location = New System.Drawing.Point(425, 39)
        Me.txtCal50mV.Name = "txtCal50mV"
        Me.txtCal50mV.Size = New System.Drawing.Size(85, 20)
        Me.txtCal50mV.TabIndex = 122
        '
        'ButtonCal200mV
        '
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal200mV.Location = New System.Drawing.Point(313, 39)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(89, 23)
        Me.ButtonCal200mV.TabIndex = 121
        Me.ButtonCal200mV.Text = "200mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        '
        'txtCal0R_GAIN8
        '
        Me.txtCal0R_GAIN8.BackColor = System.Drawing.Color.White
        Me.txtCal0R_GAIN8.Location = New System.Drawing.Point(168, 34)
        Me.txtCal0R_GAIN8.Name = "txtCal0R_GAIN8"
        Me.txtCal0R_GAIN8.ReadOnly = True
        Me.txtCal0R_GAIN8.Size = New System.Drawing.Size(85, 20)
        Me.txtCal0R_GAIN8.TabIndex = 117
        '
        'txtCal499R
        '
        Me.txtCal499R.BackColor = System.Drawing.Color.White
        Me.txtCal499R.Location = New System.Drawing.Point(168, 9)
        Me.txtCal499R.Name = "txtCal499R"
        Me.txtCal499R.ReadOnly = True
        Me.txtCal499R.Size = New System.Drawing.Size(85, 20)
        Me.txtCal499R.TabIndex = 116
        '
        'ButtonCal0R
        '
        Me.ButtonCal0R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal0R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal0R.Location = New System.Drawing.Point(73, 33)
        Me.ButtonCal0R.Name = "ButtonCal0R"
        Me.ButtonCal0R.Size = New System.Drawing.Size(89, 23)
        Me.ButtonCal0R.TabIndex = 113
        Me.ButtonCal0R.Text = "100R"
        Me.ButtonCal0R.UseVisualStyleBackColor = False
        '
        'ButtonCal249R
        '
        Me.ButtonCal249R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal249R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal249R.Location = New System.Drawing.Point(73, 3)
        Me.ButtonCal249R.Name = "ButtonCal249R"
        Me.ButtonCal249R.Size = New System.Drawing.Size(89, 26)
        Me.ButtonCal249R.TabIndex = 112
        Me.ButtonCal249R.Text = "249R"
        Me.ButtonCal249R.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(1028, 4)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
