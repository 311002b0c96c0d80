Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM670PM))
        Me.DataSet1 = New System.Data.DataSet
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label102 = New System.Windows.Forms.Label
        Me.ReadDate = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.ReadTime = New System.Windows.Forms.Label
        Me.RelayB = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Temperature = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.ClearLogData = New System.Windows.Forms.Button
        Me.RelayA = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.SyncClock = New System.Windows.Forms.Button
        Me.Display_PV = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Pressure = New System.Windows.Forms.Label
        Me.label_force_pressure_data = New System.Windows.Forms.Label
        Me.PressureCount = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.Calibration = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TX_Pressure_Range = New System.Windows.Forms.ToolStripLabel
        Me.Display_PressureRange = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonDownloadConfig = New System.Windows.Forms.ToolStripButton
        Me.butConversionTool = New System.Windows.Forms.ToolStripButton
        Me.PanelCal = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.cbo_I_phone = New System.Windows.Forms.ComboBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.AvgPressure = New System.Windows.Forms.Label
        Me.temperature_count = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.TX_Range = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.TX_Cal = New System.Windows.Forms.TextBox
        Me.PressureTxType = New System.Windows.Forms.TextBox
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.ExitCal = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Transducer = New System.Windows.Forms.TabPage
        Me.TransducerPanel = New System.Windows.Forms.Panel
        Me.PanelPresetOffset = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.offset_setpoint_value = New System.Windows.Forms.NumericUpDown
        Me.PanelSignalSet = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblPressureRangeBarHi = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.lblPressureRangeBarlo = New System.Windows.Forms.Label
        Me.lblGaugeAbsolute = New System.Windows.Forms.Label
        Me.UserCorrection = New System.Windows.Forms.CheckBox
        Me.PanelCorrect = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Import_Correction = New System.Windows.Forms.Button
        Me.Export_Correction = New System.Windows.Forms.Button
        Me.ActiveSamplePanel = New System.Windows.Forms.Panel
        Me.RawPressure = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.CalSample = New System.Windows.Forms.Button
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.Label36 = New System.Windows.Forms.Label
        Me.NumberCalPoint = New System.Windows.Forms.NumericUpDown
        Me.Label60 = New System.Windows.Forms.Label
        Me.PresetInput = New System.Windows.Forms.CheckBox
        Me.PanelPresetPressure = New System.Windows.Forms.Panel
        Me.ButtonSetPreset = New System.Windows.Forms.Button
        Me.Label99 = New System.Windows.Forms.Label
        Me.PresetValue = New System.Windows.Forms.NumericUpDown
        Me.Label88 = New System.Windows.Forms.Label
        Me.Sensor = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel_area = New System.Windows.Forms.Panel
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.sq_in = New System.Windows.Forms.NumericUpDown
        Me.sq_m = New System.Windows.Forms.NumericUpDown
        Me.sq_cm = New System.Windows.Forms.NumericUpDown
        Me.sq_mm = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.panelUserSetScale = New System.Windows.Forms.Panel
        Me.hiScaleBar = New System.Windows.Forms.TextBox
        Me.loScaleBar = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.PV_units = New System.Windows.Forms.TextBox
        Me.High_display = New System.Windows.Forms.NumericUpDown
        Me.lo_display = New System.Windows.Forms.NumericUpDown
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboSelectUnits = New System.Windows.Forms.ComboBox
        Me.PanelstdDisplayRange = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.stdPressure_units = New System.Windows.Forms.TextBox
        Me.range_type = New System.Windows.Forms.Label
        Me.max_unit_pressure = New System.Windows.Forms.TextBox
        Me.min_unit_pressure = New System.Windows.Forms.TextBox
        Me.cboDecimalPlaces = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.DisplayRange = New System.Windows.Forms.Label
        Me.PanelXY = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelSegments = New System.Windows.Forms.Panel
        Me.Label86 = New System.Windows.Forms.Label
        Me.segments = New System.Windows.Forms.NumericUpDown
        Me.SetX_Y = New System.Windows.Forms.CheckBox
        Me.PanelNullDigits = New System.Windows.Forms.Panel
        Me.ComboBoxNullDigits = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGridProfile = New System.Windows.Forms.DataGridView
        Me.Relay = New System.Windows.Forms.TabPage
        Me.ResetLatchedRelays = New System.Windows.Forms.Button
        Me.PictureBoxRlyKeyDiaLatched = New System.Windows.Forms.PictureBox
        Me.LabelRly2Dia = New System.Windows.Forms.Label
        Me.LabelRly1Dia = New System.Windows.Forms.Label
        Me.PictureBoxRly2Dia = New System.Windows.Forms.PictureBox
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.PanelBrelay = New System.Windows.Forms.Panel
        Me.RelayB_title = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.lblSetpointB = New System.Windows.Forms.Label
        Me.lblOut2ProcessUnits = New System.Windows.Forms.Label
        Me.lblHighBandB = New System.Windows.Forms.Label
        Me.lblDeadBandB = New System.Windows.Forms.Label
        Me.SetPoint_B = New System.Windows.Forms.NumericUpDown
        Me.LowBandB = New System.Windows.Forms.NumericUpDown
        Me.HighBandB = New System.Windows.Forms.NumericUpDown
        Me.DeadBandB = New System.Windows.Forms.NumericUpDown
        Me.cboRelayB_Action = New System.Windows.Forms.ComboBox
        Me.PanelArelay = New System.Windows.Forms.Panel
        Me.RelayA_title = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.lblSetpointA = New System.Windows.Forms.Label
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label
        Me.lblHighBandA = New System.Windows.Forms.Label
        Me.lblDeadBandA = New System.Windows.Forms.Label
        Me.SetPoint_A = New System.Windows.Forms.NumericUpDown
        Me.LowBandA = New System.Windows.Forms.NumericUpDown
        Me.HighBandA = New System.Windows.Forms.NumericUpDown
        Me.DeadBandA = New System.Windows.Forms.NumericUpDown
        Me.cboRelayA_Action = New System.Windows.Forms.ComboBox
        Me.DisplayOptions = New System.Windows.Forms.TabPage
        Me.PanelAvgLog = New System.Windows.Forms.Panel
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.NoAvgReadings = New System.Windows.Forms.NumericUpDown
        Me.Label97 = New System.Windows.Forms.Label
        Me.cboAvgLogUpdateRate = New System.Windows.Forms.ComboBox
        Me.PanelFrontButtons = New System.Windows.Forms.Panel
        Me.LabelOffsetNote = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Relay_button_off = New System.Windows.Forms.RadioButton
        Me.Relay_on_timestamp = New System.Windows.Forms.RadioButton
        Me.Relay_button = New System.Windows.Forms.RadioButton
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.SelectOffset = New System.Windows.Forms.RadioButton
        Me.max_buttons_off = New System.Windows.Forms.RadioButton
        Me.MaxMinAvgDate = New System.Windows.Forms.RadioButton
        Me.MaxMin = New System.Windows.Forms.RadioButton
        Me.PanelDisplayOptions = New System.Windows.Forms.Panel
        Me.cboUpdateRate = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.DisplayVariables = New System.Windows.Forms.ComboBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.temperatureunits = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PanelLedOptions = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.TripAlert = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox
        Me.ResetRangesButton = New System.Windows.Forms.Button
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.RangedTablePanel = New System.Windows.Forms.TableLayoutPanel
        Me.ComboBoxMsgA0 = New System.Windows.Forms.ComboBox
        Me.LabelCopyRange5 = New System.Windows.Forms.Label
        Me.LabelCopyRange4 = New System.Windows.Forms.Label
        Me.LabelCopyRange3 = New System.Windows.Forms.Label
        Me.LabelCopyRange2 = New System.Windows.Forms.Label
        Me.LabelCopyRange1 = New System.Windows.Forms.Label
        Me.LabelCopyRange0 = New System.Windows.Forms.Label
        Me.NumericUpDownRange7 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange6 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownRange1 = New System.Windows.Forms.NumericUpDown
        Me.lblRange7 = New System.Windows.Forms.Label
        Me.lblRange5 = New System.Windows.Forms.Label
        Me.lblRange4 = New System.Windows.Forms.Label
        Me.lblRange3 = New System.Windows.Forms.Label
        Me.lblRange2 = New System.Windows.Forms.Label
        Me.lblRange0 = New System.Windows.Forms.Label
        Me.ComboBoxMsgB7 = New System.Windows.Forms.ComboBox
        Me.lblRange1 = New System.Windows.Forms.Label
        Me.ComboBoxMsgA7 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB6 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA6 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB5 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA5 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB4 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA4 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB3 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA3 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB2 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA2 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgA1 = New System.Windows.Forms.ComboBox
        Me.CheckBoxAlert7 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert6 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert5 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert0 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlert1 = New System.Windows.Forms.CheckBox
        Me.lblRange6 = New System.Windows.Forms.Label
        Me.ComboBoxMsgB1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMsgB0 = New System.Windows.Forms.ComboBox
        Me.LabelCopyRange6 = New System.Windows.Forms.Label
        Me.LabelMsgBHeader = New System.Windows.Forms.Label
        Me.LabelMsgAHeader = New System.Windows.Forms.Label
        Me.LabelAlertHeader = New System.Windows.Forms.Label
        Me.LabelRangeHeader = New System.Windows.Forms.Label
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox
        Me.LabelDisplayMenu = New System.Windows.Forms.Label
        Me.ComboBoxrelaymessage_off_B = New System.Windows.Forms.ComboBox
        Me.ComboBoxrelaymessage_on_B = New System.Windows.Forms.ComboBox
        Me.labelMessage12Off = New System.Windows.Forms.Label
        Me.labelMessage12On = New System.Windows.Forms.Label
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox
        Me.labelMessage11Off = New System.Windows.Forms.Label
        Me.labelMessage11On = New System.Windows.Forms.Label
        Me.lblRelayBMessage = New System.Windows.Forms.Label
        Me.lblRelayMessage = New System.Windows.Forms.Label
        Me.LabelNumber11 = New System.Windows.Forms.Label
        Me.LabelNumber10 = New System.Windows.Forms.Label
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox
        Me.LabelNumber0 = New System.Windows.Forms.Label
        Me.LabelMessageHeader = New System.Windows.Forms.Label
        Me.LabelNumberHeader = New System.Windows.Forms.Label
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox
        Me.LabelNumber9 = New System.Windows.Forms.Label
        Me.LabelNumber8 = New System.Windows.Forms.Label
        Me.TextBoxmessage6 = New System.Windows.Forms.TextBox
        Me.LabelNumber7 = New System.Windows.Forms.Label
        Me.TextBoxmessage5 = New System.Windows.Forms.TextBox
        Me.LabelNumber6 = New System.Windows.Forms.Label
        Me.TextBoxmessage4 = New System.Windows.Forms.TextBox
        Me.LabelNumber5 = New System.Windows.Forms.Label
        Me.TextBoxmessage3 = New System.Windows.Forms.TextBox
        Me.LabelNumber4 = New System.Windows.Forms.Label
        Me.TextBoxmessage2 = New System.Windows.Forms.TextBox
        Me.LabelNumber3 = New System.Windows.Forms.Label
        Me.TextBoxmessage1 = New System.Windows.Forms.TextBox
        Me.LabelNumber1 = New System.Windows.Forms.Label
        Me.LabelNumber2 = New System.Windows.Forms.Label
        Me.TextBoxmessage0 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pnlLatLong = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox
        Me.PanelAndroidPasskey = New System.Windows.Forms.Panel
        Me.SetPassKeyButton = New System.Windows.Forms.Button
        Me.ReadID = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelTagContact = New System.Windows.Forms.Panel
        Me.SetTagContactButton = New System.Windows.Forms.Button
        Me.ReadTagButton = New System.Windows.Forms.Button
        Me.Tag_No = New System.Windows.Forms.TextBox
        Me.Contact = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelMinMax = New System.Windows.Forms.Panel
        Me.ReadSetup = New System.Windows.Forms.Button
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.clrMaxMin = New System.Windows.Forms.Button
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Transducer.SuspendLayout()
        Me.TransducerPanel.SuspendLayout()
        Me.PanelPresetOffset.SuspendLayout()
        CType(Me.offset_setpoint_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSignalSet.SuspendLayout()
        Me.PanelCorrect.SuspendLayout()
        Me.ActiveSamplePanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPresetPressure.SuspendLayout()
        CType(Me.PresetValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Sensor.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel_area.SuspendLayout()
        CType(Me.sq_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_cm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_mm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelUserSetScale.SuspendLayout()
        CType(Me.High_display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lo_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelstdDisplayRange.SuspendLayout()
        Me.PanelXY.SuspendLayout()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNullDigits.SuspendLayout()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Relay.SuspendLayout()
        CType(Me.PictureBoxRlyKeyDiaLatched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRly2Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBrelay.SuspendLayout()
        CType(Me.SetPoint_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBandB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArelay.SuspendLayout()
        CType(Me.SetPoint_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBandA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayOptions.SuspendLayout()
        Me.PanelAvgLog.SuspendLayout()
        CType(Me.NoAvgReadings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFrontButtons.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.PanelDisplayOptions.SuspendLayout()
        Me.PanelLedOptions.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.RangedTablePanel.SuspendLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlLatLong.SuspendLayout()
        Me.PanelAndroidPasskey.SuspendLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTagContact.SuspendLayout()
        Me.PanelMinMax.SuspendLayout()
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
        Me.Panel3.Controls.Add(Me.Label102)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label104)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.RelayB)
        Me.Panel3.Controls.Add(Me.Label98)
        Me.Panel3.Controls.Add(Me.Label103)
        Me.Panel3.Controls.Add(Me.Temperature)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.ClearLogData)
        Me.Panel3.Controls.Add(Me.RelayA)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.Display_PV)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Pressure)
        Me.Panel3.Controls.Add(Me.label_force_pressure_data)
        Me.Panel3.Location = New System.Drawing.Point(967, 53)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 460)
        Me.Panel3.TabIndex = 185
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.CausesValidation = False
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label102.Location = New System.Drawing.Point(1, 296)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(53, 18)
        Me.Label102.TabIndex = 418
        Me.Label102.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(3, 316)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(147, 23)
        Me.ReadDate.TabIndex = 417
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label104.Location = New System.Drawing.Point(1, 247)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(55, 18)
        Me.Label104.TabIndex = 416
        Me.Label104.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(3, 267)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(147, 23)
        Me.ReadTime.TabIndex = 415
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelayB
        '
        Me.RelayB.BackColor = System.Drawing.Color.White
        Me.RelayB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelayB.ForeColor = System.Drawing.Color.Blue
        Me.RelayB.Location = New System.Drawing.Point(3, 218)
        Me.RelayB.Name = "RelayB"
        Me.RelayB.Size = New System.Drawing.Size(147, 23)
        Me.RelayB.TabIndex = 414
        Me.RelayB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(1, 198)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(74, 18)
        Me.Label98.TabIndex = 413
        Me.Label98.Text = "Relay 2 :"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(1, 51)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(113, 18)
        Me.Label103.TabIndex = 412
        Me.Label103.Text = "Temperature :"
        '
        'Temperature
        '
        Me.Temperature.BackColor = System.Drawing.Color.White
        Me.Temperature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temperature.ForeColor = System.Drawing.Color.Black
        Me.Temperature.Location = New System.Drawing.Point(3, 71)
        Me.Temperature.Name = "Temperature"
        Me.Temperature.Size = New System.Drawing.Size(147, 23)
        Me.Temperature.TabIndex = 411
        Me.Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label67.Location = New System.Drawing.Point(141, 10)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(0, 18)
        Me.Label67.TabIndex = 409
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(3, 415)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(147, 24)
        Me.ClearLogData.TabIndex = 402
        Me.ClearLogData.Text = "Clear Log"
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'RelayA
        '
        Me.RelayA.BackColor = System.Drawing.Color.White
        Me.RelayA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelayA.ForeColor = System.Drawing.Color.Blue
        Me.RelayA.Location = New System.Drawing.Point(3, 169)
        Me.RelayA.Name = "RelayA"
        Me.RelayA.Size = New System.Drawing.Size(147, 23)
        Me.RelayA.TabIndex = 399
        Me.RelayA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(1, 149)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(74, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay 1 :"
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(3, 365)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(147, 24)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        '
        'Display_PV
        '
        Me.Display_PV.BackColor = System.Drawing.Color.White
        Me.Display_PV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_PV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_PV.ForeColor = System.Drawing.Color.Blue
        Me.Display_PV.Location = New System.Drawing.Point(3, 120)
        Me.Display_PV.Name = "Display_PV"
        Me.Display_PV.Size = New System.Drawing.Size(147, 23)
        Me.Display_PV.TabIndex = 153
        Me.Display_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Display :"
        '
        'Pressure
        '
        Me.Pressure.BackColor = System.Drawing.Color.White
        Me.Pressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pressure.ForeColor = System.Drawing.Color.Red
        Me.Pressure.Location = New System.Drawing.Point(3, 22)
        Me.Pressure.Name = "Pressure"
        Me.Pressure.Size = New System.Drawing.Size(147, 23)
        Me.Pressure.TabIndex = 149
        Me.Pressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label_force_pressure_data
        '
        Me.label_force_pressure_data.AutoSize = True
        Me.label_force_pressure_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_force_pressure_data.Location = New System.Drawing.Point(1, 2)
        Me.label_force_pressure_data.Name = "label_force_pressure_data"
        Me.label_force_pressure_data.Size = New System.Drawing.Size(86, 18)
        Me.label_force_pressure_data.TabIndex = 148
        Me.label_force_pressure_data.Text = "Pressure :"
        '
        'PressureCount
        '
        Me.PressureCount.BackColor = System.Drawing.Color.White
        Me.PressureCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PressureCount.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PressureCount.ForeColor = System.Drawing.Color.Black
        Me.PressureCount.Location = New System.Drawing.Point(131, 28)
        Me.PressureCount.Name = "PressureCount"
        Me.PressureCount.Size = New System.Drawing.Size(97, 25)
        Me.PressureCount.TabIndex = 146
        Me.PressureCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(7, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(118, 21)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Pressure Count"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.ToolStripSeparator6, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator3, Me.TX_Pressure_Range, Me.Display_PressureRange, Me.ToolStripSeparator7, Me.ToolStripButtonDownloadConfig, Me.butConversionTool})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1129, 25)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve con" & _
            "figuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporar" & _
            "ily save the configuration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load t" & _
            "emporarily saved configuration."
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
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is ou" & _
            "t of sync."
        Me.ToolStripWarning.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document whic" & _
            "h contains the instructions."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the c" & _
            "urrent configuration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a c" & _
            "onfiguration file into the editor."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TX_Pressure_Range
        '
        Me.TX_Pressure_Range.Name = "TX_Pressure_Range"
        Me.TX_Pressure_Range.Size = New System.Drawing.Size(62, 22)
        Me.TX_Pressure_Range.Text = "-----------"
        '
        'Display_PressureRange
        '
        Me.Display_PressureRange.Name = "Display_PressureRange"
        Me.Display_PressureRange.Size = New System.Drawing.Size(67, 22)
        Me.Display_PressureRange.Text = "------------"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonDownloadConfig
        '
        Me.ToolStripButtonDownloadConfig.BackColor = System.Drawing.Color.Red
        Me.ToolStripButtonDownloadConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonDownloadConfig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonDownloadConfig.Image = CType(resources.GetObject("ToolStripButtonDownloadConfig.Image"), System.Drawing.Image)
        Me.ToolStripButtonDownloadConfig.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButtonDownloadConfig.Name = "ToolStripButtonDownloadConfig"
        Me.ToolStripButtonDownloadConfig.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripButtonDownloadConfig.Text = "Device Connected - Connect?"
        Me.ToolStripButtonDownloadConfig.Visible = False
        '
        'butConversionTool
        '
        Me.butConversionTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.butConversionTool.Image = CType(resources.GetObject("butConversionTool.Image"), System.Drawing.Image)
        Me.butConversionTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butConversionTool.Name = "butConversionTool"
        Me.butConversionTool.Size = New System.Drawing.Size(101, 22)
        Me.butConversionTool.Text = "Conversion Tool"
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(8, 520)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1114, 73)
        Me.PanelCal.TabIndex = 193
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.cbo_I_phone)
        Me.Panel7.Controls.Add(Me.Label100)
        Me.Panel7.Controls.Add(Me.AvgPressure)
        Me.Panel7.Controls.Add(Me.temperature_count)
        Me.Panel7.Controls.Add(Me.Label80)
        Me.Panel7.Controls.Add(Me.TX_Range)
        Me.Panel7.Controls.Add(Me.Label72)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.PressureCount)
        Me.Panel7.Controls.Add(Me.TX_Cal)
        Me.Panel7.Controls.Add(Me.PressureTxType)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(954, 65)
        Me.Panel7.TabIndex = 241
        '
        'cbo_I_phone
        '
        Me.cbo_I_phone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_I_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_I_phone.FormattingEnabled = True
        Me.cbo_I_phone.Items.AddRange(New Object() {"Android", "I Phone"})
        Me.cbo_I_phone.Location = New System.Drawing.Point(817, 32)
        Me.cbo_I_phone.Name = "cbo_I_phone"
        Me.cbo_I_phone.Size = New System.Drawing.Size(111, 24)
        Me.cbo_I_phone.TabIndex = 268
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label100.Location = New System.Drawing.Point(452, 33)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(131, 21)
        Me.Label100.TabIndex = 260
        Me.Label100.Text = "Average Pressure"
        '
        'AvgPressure
        '
        Me.AvgPressure.BackColor = System.Drawing.Color.White
        Me.AvgPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AvgPressure.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.AvgPressure.ForeColor = System.Drawing.Color.Black
        Me.AvgPressure.Location = New System.Drawing.Point(589, 32)
        Me.AvgPressure.Name = "AvgPressure"
        Me.AvgPressure.Size = New System.Drawing.Size(183, 25)
        Me.AvgPressure.TabIndex = 259
        Me.AvgPressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'temperature_count
        '
        Me.temperature_count.BackColor = System.Drawing.Color.White
        Me.temperature_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.temperature_count.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.temperature_count.ForeColor = System.Drawing.Color.Black
        Me.temperature_count.Location = New System.Drawing.Point(328, 32)
        Me.temperature_count.Name = "temperature_count"
        Me.temperature_count.Size = New System.Drawing.Size(108, 24)
        Me.temperature_count.TabIndex = 258
        Me.temperature_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label80.Location = New System.Drawing.Point(234, 29)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(96, 21)
        Me.Label80.TabIndex = 257
        Me.Label80.Text = "Temp Count"
        '
        'TX_Range
        '
        Me.TX_Range.BackColor = System.Drawing.Color.White
        Me.TX_Range.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Range.Location = New System.Drawing.Point(504, 4)
        Me.TX_Range.Name = "TX_Range"
        Me.TX_Range.ReadOnly = True
        Me.TX_Range.Size = New System.Drawing.Size(268, 20)
        Me.TX_Range.TabIndex = 256
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label72.Location = New System.Drawing.Point(452, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 21)
        Me.Label72.TabIndex = 255
        Me.Label72.Text = "Range"
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label71.Location = New System.Drawing.Point(234, 4)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(67, 21)
        Me.Label71.TabIndex = 254
        Me.Label71.Text = "Cal Date"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label69.Location = New System.Drawing.Point(7, 4)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 21)
        Me.Label69.TabIndex = 253
        Me.Label69.Text = "Tx Type"
        '
        'TX_Cal
        '
        Me.TX_Cal.BackColor = System.Drawing.Color.White
        Me.TX_Cal.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Cal.Location = New System.Drawing.Point(307, 3)
        Me.TX_Cal.Name = "TX_Cal"
        Me.TX_Cal.ReadOnly = True
        Me.TX_Cal.Size = New System.Drawing.Size(129, 20)
        Me.TX_Cal.TabIndex = 117
        '
        'PressureTxType
        '
        Me.PressureTxType.BackColor = System.Drawing.Color.White
        Me.PressureTxType.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PressureTxType.Location = New System.Drawing.Point(82, 3)
        Me.PressureTxType.Name = "PressureTxType"
        Me.PressureTxType.ReadOnly = True
        Me.PressureTxType.Size = New System.Drawing.Size(146, 20)
        Me.PressureTxType.TabIndex = 116
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(964, 7)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(146, 24)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "Reset"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
