Partial Class DM650HM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650HM))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ReadDate = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ReadTime = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Reading_temp_diff = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Temperature_reading = New System.Windows.Forms.Label()
        Me.ClearLogData = New System.Windows.Forms.Button()
        Me.RLYA = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.SyncClock = New System.Windows.Forms.Button()
        Me.DewPointReading = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RH_reading = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ButtonDisplayTest = New System.Windows.Forms.Button()
        Me.ButtonresetCorrection = New System.Windows.Forms.Button()
        Me.PanelCorrectRH = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Low_RH_Out = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HighRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.MidRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.High_RH_Out = New System.Windows.Forms.TextBox()
        Me.LowRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.High_RH_In = New System.Windows.Forms.TextBox()
        Me.Cal_Low_RH = New System.Windows.Forms.Button()
        Me.Mid_RH_Out = New System.Windows.Forms.TextBox()
        Me.Cal_Mid_RH = New System.Windows.Forms.Button()
        Me.Mid_RH_In = New System.Windows.Forms.TextBox()
        Me.Cal_high_RH = New System.Windows.Forms.Button()
        Me.Low_RH_In = New System.Windows.Forms.TextBox()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button()
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button()
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox()
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.SetPassKeyButton = New System.Windows.Forms.Button()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.SetTagContactButton = New System.Windows.Forms.Button()
        Me.ReadTagButton = New System.Windows.Forms.Button()
        Me.ReadTag = New System.Windows.Forms.TextBox()
        Me.ReadWebAddress = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.clrMaxMin = New System.Windows.Forms.Button()
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblRangeUnit = New System.Windows.Forms.Label()
        Me.cboMasterVariable = New System.Windows.Forms.ComboBox()
        Me.LabelDisplayMenu = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelAlertHeader = New System.Windows.Forms.Label()
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelRangeHeader = New System.Windows.Forms.Label()
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.ResetRangesButton = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.RangedTablePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxMsgA0 = New System.Windows.Forms.ComboBox()
        Me.LabelCopyRange5 = New System.Windows.Forms.Label()
        Me.LabelCopyRange4 = New System.Windows.Forms.Label()
        Me.LabelCopyRange3 = New System.Windows.Forms.Label()
        Me.LabelCopyRange2 = New System.Windows.Forms.Label()
        Me.LabelCopyRange1 = New System.Windows.Forms.Label()
        Me.LabelCopyRange0 = New System.Windows.Forms.Label()
        Me.NumericUpDownRange7_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange6_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange5_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange4_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange3_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange2_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRange1_C = New System.Windows.Forms.NumericUpDown()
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
        Me.TextBoxmessage1 = New System.Windows.Forms.TextBox()
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox()
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage0 = New System.Windows.Forms.TextBox()
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage2 = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage3 = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage4 = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage5 = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage6 = New System.Windows.Forms.TextBox()
        Me.LabelMsgBHeader = New System.Windows.Forms.Label()
        Me.LabelMsgAHeader = New System.Windows.Forms.Label()
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox()
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox()
        Me.labelMessage10Off = New System.Windows.Forms.Label()
        Me.labelMessage10On = New System.Windows.Forms.Label()
        Me.lblRelayMessage = New System.Windows.Forms.Label()
        Me.LabelNumberHeader = New System.Windows.Forms.Label()
        Me.LabelNumber2 = New System.Windows.Forms.Label()
        Me.LabelNumber1 = New System.Windows.Forms.Label()
        Me.LabelNumber0 = New System.Windows.Forms.Label()
        Me.LabelNumber3 = New System.Windows.Forms.Label()
        Me.LabelNumber10 = New System.Windows.Forms.Label()
        Me.LabelNumber4 = New System.Windows.Forms.Label()
        Me.LabelMessageHeader = New System.Windows.Forms.Label()
        Me.LabelNumber5 = New System.Windows.Forms.Label()
        Me.LabelNumber6 = New System.Windows.Forms.Label()
        Me.LabelNumber11 = New System.Windows.Forms.Label()
        Me.LabelNumber7 = New System.Windows.Forms.Label()
        Me.LabelNumber8 = New System.Windows.Forms.Label()
        Me.Display = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.DisplayDT = New System.Windows.Forms.CheckBox()
        Me.DisplayDP = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DisplayRH = New System.Windows.Forms.CheckBox()
        Me.DisplayT = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton_degF = New System.Windows.Forms.RadioButton()
        Me.RadioButton_degC = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BatteryAlert = New System.Windows.Forms.CheckBox()
        Me.TripAlert = New System.Windows.Forms.CheckBox()
        Me.Trip = New System.Windows.Forms.TabPage()
        Me.ButtonConDiagram = New System.Windows.Forms.Button()
        Me.LabelRly1Dia = New System.Windows.Forms.Label()
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label()
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panelrelay = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.LabelRlySource = New System.Windows.Forms.Label()
        Me.cboRelaySource = New System.Windows.Forms.ComboBox()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.RelayA_title = New System.Windows.Forms.TextBox()
        Me.SetPoint_A = New System.Windows.Forms.NumericUpDown()
        Me.lblDeadBandA = New System.Windows.Forms.Label()
        Me.LowBand_A = New System.Windows.Forms.NumericUpDown()
        Me.HighBand_A = New System.Windows.Forms.NumericUpDown()
        Me.DeadBand_A = New System.Windows.Forms.NumericUpDown()
        Me.cboRelay_A_Action = New System.Windows.Forms.ComboBox()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.pnlTemperaturePreset = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Preset_Ta_value_F = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Preset_Ta_value = New System.Windows.Forms.NumericUpDown()
        Me.PresetRh = New System.Windows.Forms.CheckBox()
        Me.pnlRHPreset = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Preset_RH_value = New System.Windows.Forms.NumericUpDown()
        Me.PresetTa = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.PanelCorrectRH.SuspendLayout()
        CType(Me.HighRH_sample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MidRH_sample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRH_sample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.RangedTablePanel.SuspendLayout()
        CType(Me.NumericUpDownRange7_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Display.SuspendLayout()
        Me.PanelProfile.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Trip.SuspendLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrelay.SuspendLayout()
        CType(Me.SetPoint_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand_A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Sensor.SuspendLayout()
        Me.pnlTemperaturePreset.SuspendLayout()
        CType(Me.Preset_Ta_value_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preset_Ta_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRHPreset.SuspendLayout()
        CType(Me.Preset_RH_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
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
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Reading_temp_diff)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Temperature_reading)
        Me.Panel3.Controls.Add(Me.ClearLogData)
        Me.Panel3.Controls.Add(Me.RLYA)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.DewPointReading)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.RH_reading)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(958, 53)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(127, 455)
        Me.Panel3.TabIndex = 185
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.CausesValidation = False
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(2, 330)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 18)
        Me.Label36.TabIndex = 410
        Me.Label36.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(8, 350)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(106, 25)
        Me.ReadDate.TabIndex = 409
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(2, 276)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 18)
        Me.Label14.TabIndex = 408
        Me.Label14.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(8, 296)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(106, 25)
        Me.ReadTime.TabIndex = 407
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(2, 168)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 18)
        Me.Label42.TabIndex = 406
        Me.Label42.Text = "Delta T :"
        '
        'Reading_temp_diff
        '
        Me.Reading_temp_diff.BackColor = System.Drawing.Color.White
        Me.Reading_temp_diff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Reading_temp_diff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reading_temp_diff.ForeColor = System.Drawing.Color.Black
        Me.Reading_temp_diff.Location = New System.Drawing.Point(8, 188)
        Me.Reading_temp_diff.Name = "Reading_temp_diff"
        Me.Reading_temp_diff.Size = New System.Drawing.Size(106, 25)
        Me.Reading_temp_diff.TabIndex = 405
        Me.Reading_temp_diff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 18)
        Me.Label6.TabIndex = 404
        Me.Label6.Text = "Temperature :"
        '
        'Temperature_reading
        '
        Me.Temperature_reading.BackColor = System.Drawing.Color.White
        Me.Temperature_reading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temperature_reading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temperature_reading.ForeColor = System.Drawing.Color.Black
        Me.Temperature_reading.Location = New System.Drawing.Point(8, 80)
        Me.Temperature_reading.Name = "Temperature_reading"
        Me.Temperature_reading.Size = New System.Drawing.Size(106, 25)
        Me.Temperature_reading.TabIndex = 403
        Me.Temperature_reading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(8, 419)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(107, 24)
        Me.ClearLogData.TabIndex = 402
        Me.ClearLogData.Text = "Clr Log Data"
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'RLYA
        '
        Me.RLYA.BackColor = System.Drawing.Color.White
        Me.RLYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RLYA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RLYA.ForeColor = System.Drawing.Color.Black
        Me.RLYA.Location = New System.Drawing.Point(8, 242)
        Me.RLYA.Name = "RLYA"
        Me.RLYA.Size = New System.Drawing.Size(106, 25)
        Me.RLYA.TabIndex = 399
        Me.RLYA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(2, 222)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(8, 384)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(107, 24)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        '
        'DewPointReading
        '
        Me.DewPointReading.BackColor = System.Drawing.Color.White
        Me.DewPointReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DewPointReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewPointReading.ForeColor = System.Drawing.Color.Black
        Me.DewPointReading.Location = New System.Drawing.Point(8, 134)
        Me.DewPointReading.Name = "DewPointReading"
        Me.DewPointReading.Size = New System.Drawing.Size(106, 25)
        Me.DewPointReading.TabIndex = 153
        Me.DewPointReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "DewPoint :"
        '
        'RH_reading
        '
        Me.RH_reading.BackColor = System.Drawing.Color.White
        Me.RH_reading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RH_reading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RH_reading.ForeColor = System.Drawing.Color.Black
        Me.RH_reading.Location = New System.Drawing.Point(8, 26)
        Me.RH_reading.Name = "RH_reading"
        Me.RH_reading.Size = New System.Drawing.Size(106, 25)
        Me.RH_reading.TabIndex = 149
        Me.RH_reading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "% RH :"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonFileSave, Me.ToolStripSeparator4, Me.ToolStripButtonFileLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1094, 25)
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return t" & _
    "o welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send" & _
    " configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrie" & _
    "ve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data" & _
    " from device."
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
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temp" & _
    "orarily saved configuration."
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save t" & _
    "he current configuration to a file."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load" & _
    " a configuration file into the editor."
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
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device " & _
    "is out of sync."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a" & _
    " PDF document which contains the instructions."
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
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ButtonDisplayTest)
        Me.PanelCal.Controls.Add(Me.ButtonresetCorrection)
        Me.PanelCal.Controls.Add(Me.PanelCorrectRH)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(4, 514)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1081, 92)
        Me.PanelCal.TabIndex = 193
        '
        'ButtonDisplayTest
        '
        Me.ButtonDisplayTest.BackColor = System.Drawing.Color.Orchid
        Me.ButtonDisplayTest.Location = New System.Drawing.Point(828, 32)
        Me.ButtonDisplayTest.Name = "ButtonDisplayTest"
        Me.ButtonDisplayTest.Size = New System.Drawing.Size(122, 26)
        Me.ButtonDisplayTest.TabIndex = 267
        Me.ButtonDisplayTest.Text = "Display Test"
        Me.ButtonDisplayTest.UseVisualStyleBackColor = False
        '
        'ButtonresetCorrection
        '
        Me.ButtonresetCorrection.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonresetCorrection.Location = New System.Drawing.Point(828, 5)
        Me.ButtonresetCorrection.Name = "ButtonresetCorrection"
        Me.ButtonresetCorrection.Size = New System.Drawing.Size(122, 29)
        Me.ButtonresetCorrection.TabIndex = 266
        Me.ButtonresetCorrection.Text = "Reset Correction"
        Me.ButtonresetCorrection.UseVisualStyleBackColor = False
        '
        'PanelCorrectRH
        '
        Me.PanelCorrectRH.Controls.Add(Me.Label27)
        Me.PanelCorrectRH.Controls.Add(Me.Label23)
        Me.PanelCorrectRH.Controls.Add(Me.Label21)
        Me.PanelCorrectRH.Controls.Add(Me.Label19)
        Me.PanelCorrectRH.Controls.Add(Me.Label18)
        Me.PanelCorrectRH.Controls.Add(Me.Label17)
        Me.PanelCorrectRH.Controls.Add(Me.Label25)
        Me.PanelCorrectRH.Controls.Add(Me.Low_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.Label1)
        Me.PanelCorrectRH.Controls.Add(Me.HighRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.Label22)
        Me.PanelCorrectRH.Controls.Add(Me.MidRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.High_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.LowRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.High_RH_In)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_Low_RH)
        Me.PanelCorrectRH.Controls.Add(Me.Mid_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_Mid_RH)
        Me.PanelCorrectRH.Controls.Add(Me.Mid_RH_In)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_high_RH)
        Me.PanelCorrectRH.Controls.Add(Me.Low_RH_In)
        Me.PanelCorrectRH.Location = New System.Drawing.Point(8, 4)
        Me.PanelCorrectRH.Name = "PanelCorrectRH"
        Me.PanelCorrectRH.Size = New System.Drawing.Size(814, 85)
        Me.PanelCorrectRH.TabIndex = 264
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(595, 38)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(183, 16)
        Me.Label27.TabIndex = 434
        Me.Label27.Text = "Sensor RH         Corrected RH"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(319, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(183, 16)
        Me.Label23.TabIndex = 433
        Me.Label23.Text = "Sensor RH         Corrected RH"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(54, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(183, 16)
        Me.Label21.TabIndex = 432
        Me.Label21.Text = "Sensor RH         Corrected RH"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(547, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(114, 25)
        Me.Label19.TabIndex = 431
        Me.Label19.Text = "High Sample"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(271, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 25)
        Me.Label18.TabIndex = 430
        Me.Label18.Text = "Mid Sample"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 25)
        Me.Label17.TabIndex = 429
        Me.Label17.Text = "Low Sample"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(672, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 16)
        Me.Label25.TabIndex = 266
        Me.Label25.Text = "="
        '
        'Low_RH_Out
        '
        Me.Low_RH_Out.BackColor = System.Drawing.Color.Gainsboro
        Me.Low_RH_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Low_RH_Out.Location = New System.Drawing.Point(153, 60)
        Me.Low_RH_Out.Name = "Low_RH_Out"
        Me.Low_RH_Out.ReadOnly = True
        Me.Low_RH_Out.Size = New System.Drawing.Size(63, 20)
        Me.Low_RH_Out.TabIndex = 259
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(396, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 265
        Me.Label1.Text = "="
        '
        'HighRH_sample
        '
        Me.HighRH_sample.BackColor = System.Drawing.Color.White
        Me.HighRH_sample.DecimalPlaces = 1
        Me.HighRH_sample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HighRH_sample.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.HighRH_sample.Location = New System.Drawing.Point(690, 5)
        Me.HighRH_sample.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HighRH_sample.Maximum = New Decimal(New Integer() {88, 0, 0, 0})
        Me.HighRH_sample.Minimum = New Decimal(New Integer() {62, 0, 0, 0})
        Me.HighRH_sample.Name = "HighRH_sample"
        Me.HighRH_sample.Size = New System.Drawing.Size(67, 22)
        Me.HighRH_sample.TabIndex = 250
        Me.HighRH_sample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRH_sample.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(131, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 16)
        Me.Label22.TabIndex = 264
        Me.Label22.Text = "="
        '
        'MidRH_sample
        '
        Me.MidRH_sample.BackColor = System.Drawing.Color.White
        Me.MidRH_sample.DecimalPlaces = 1
        Me.MidRH_sample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.MidRH_sample.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MidRH_sample.Location = New System.Drawing.Point(414, 5)
        Me.MidRH_sample.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MidRH_sample.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.MidRH_sample.Minimum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.MidRH_sample.Name = "MidRH_sample"
        Me.MidRH_sample.Size = New System.Drawing.Size(67, 22)
        Me.MidRH_sample.TabIndex = 253
        Me.MidRH_sample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MidRH_sample.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'High_RH_Out
        '
        Me.High_RH_Out.BackColor = System.Drawing.Color.Gainsboro
        Me.High_RH_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.High_RH_Out.Location = New System.Drawing.Point(694, 60)
        Me.High_RH_Out.Name = "High_RH_Out"
        Me.High_RH_Out.ReadOnly = True
        Me.High_RH_Out.Size = New System.Drawing.Size(63, 20)
        Me.High_RH_Out.TabIndex = 263
        '
        'LowRH_sample
        '
        Me.LowRH_sample.BackColor = System.Drawing.Color.White
        Me.LowRH_sample.DecimalPlaces = 1
        Me.LowRH_sample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LowRH_sample.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.LowRH_sample.Location = New System.Drawing.Point(149, 8)
        Me.LowRH_sample.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LowRH_sample.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.LowRH_sample.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LowRH_sample.Name = "LowRH_sample"
        Me.LowRH_sample.Size = New System.Drawing.Size(67, 22)
        Me.LowRH_sample.TabIndex = 254
        Me.LowRH_sample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowRH_sample.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'High_RH_In
        '
        Me.High_RH_In.BackColor = System.Drawing.Color.Gainsboro
        Me.High_RH_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.High_RH_In.Location = New System.Drawing.Point(598, 60)
        Me.High_RH_In.Name = "High_RH_In"
        Me.High_RH_In.ReadOnly = True
        Me.High_RH_In.Size = New System.Drawing.Size(63, 20)
        Me.High_RH_In.TabIndex = 262
        '
        'Cal_Low_RH
        '
        Me.Cal_Low_RH.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Cal_Low_RH.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cal_Low_RH.Location = New System.Drawing.Point(9, 59)
        Me.Cal_Low_RH.Name = "Cal_Low_RH"
        Me.Cal_Low_RH.Size = New System.Drawing.Size(42, 24)
        Me.Cal_Low_RH.TabIndex = 255
        Me.Cal_Low_RH.Text = "Cal"
        Me.Cal_Low_RH.UseVisualStyleBackColor = False
        '
        'Mid_RH_Out
        '
        Me.Mid_RH_Out.BackColor = System.Drawing.Color.Gainsboro
        Me.Mid_RH_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Mid_RH_Out.Location = New System.Drawing.Point(418, 60)
        Me.Mid_RH_Out.Name = "Mid_RH_Out"
        Me.Mid_RH_Out.ReadOnly = True
        Me.Mid_RH_Out.Size = New System.Drawing.Size(63, 20)
        Me.Mid_RH_Out.TabIndex = 261
        '
        'Cal_Mid_RH
        '
        Me.Cal_Mid_RH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Cal_Mid_RH.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cal_Mid_RH.Location = New System.Drawing.Point(274, 59)
        Me.Cal_Mid_RH.Name = "Cal_Mid_RH"
        Me.Cal_Mid_RH.Size = New System.Drawing.Size(42, 24)
        Me.Cal_Mid_RH.TabIndex = 256
        Me.Cal_Mid_RH.Text = "Cal"
        Me.Cal_Mid_RH.UseVisualStyleBackColor = False
        '
        'Mid_RH_In
        '
        Me.Mid_RH_In.BackColor = System.Drawing.Color.Gainsboro
        Me.Mid_RH_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Mid_RH_In.Location = New System.Drawing.Point(322, 61)
        Me.Mid_RH_In.Name = "Mid_RH_In"
        Me.Mid_RH_In.ReadOnly = True
        Me.Mid_RH_In.Size = New System.Drawing.Size(63, 20)
        Me.Mid_RH_In.TabIndex = 260
        '
        'Cal_high_RH
        '
        Me.Cal_high_RH.BackColor = System.Drawing.Color.Gold
        Me.Cal_high_RH.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cal_high_RH.Location = New System.Drawing.Point(550, 57)
        Me.Cal_high_RH.Name = "Cal_high_RH"
        Me.Cal_high_RH.Size = New System.Drawing.Size(42, 24)
        Me.Cal_high_RH.TabIndex = 257
        Me.Cal_high_RH.Text = "Cal"
        Me.Cal_high_RH.UseVisualStyleBackColor = False
        '
        'Low_RH_In
        '
        Me.Low_RH_In.BackColor = System.Drawing.Color.Gainsboro
        Me.Low_RH_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Low_RH_In.Location = New System.Drawing.Point(57, 60)
        Me.Low_RH_In.Name = "Low_RH_In"
        Me.Low_RH_In.ReadOnly = True
        Me.Low_RH_In.Size = New System.Drawing.Size(63, 20)
        Me.Low_RH_In.TabIndex = 258
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(828, 61)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(122, 29)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "Factory Reset"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(956, 4)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(122, 29)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "Read Correction"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
