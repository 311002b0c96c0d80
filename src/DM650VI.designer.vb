Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650VI))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ReadDate = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ReadTime = New System.Windows.Forms.Label()
        Me.ClearLogData = New System.Windows.Forms.Button()
        Me.Relay = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.SyncClock = New System.Windows.Forms.Button()
        Me.Display_PV = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.mA_In = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RawSignal = New System.Windows.Forms.Label()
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
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cbo_I_phone = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.V_Signal = New System.Windows.Forms.Label()
        Me.mA_Signal = New System.Windows.Forms.Label()
        Me.ButtonCal_0V = New System.Windows.Forms.Button()
        Me.txtCal_0V = New System.Windows.Forms.TextBox()
        Me.ButtonCal_0mA = New System.Windows.Forms.Button()
        Me.txtCal_0mA = New System.Windows.Forms.TextBox()
        Me.Set_10V_cal = New System.Windows.Forms.Button()
        Me.txtCal50V = New System.Windows.Forms.TextBox()
        Me.txtCal_10V = New System.Windows.Forms.TextBox()
        Me.ButtonCal_50V = New System.Windows.Forms.Button()
        Me.ButtonCal_20V = New System.Windows.Forms.Button()
        Me.Set_0_10_mA_cal = New System.Windows.Forms.Button()
        Me.txtCal50mA = New System.Windows.Forms.TextBox()
        Me.txtCal20mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal50mA = New System.Windows.Forms.Button()
        Me.ButtonCal20mA = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PanelNullDigits = New System.Windows.Forms.Panel()
        Me.ComboBoxNullDigits = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonConDiagram = New System.Windows.Forms.Button()
        Me.PanelSignalSet = New System.Windows.Forms.Panel()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.MinSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.MaxSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.RadButtInmA = New System.Windows.Forms.RadioButton()
        Me.RadButtInVolts = New System.Windows.Forms.RadioButton()
        Me.PanelFixedIcon = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TemperatureIcon = New System.Windows.Forms.ComboBox()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.SetX_Y = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblHighDisplayRangeLabel = New System.Windows.Forms.Label()
        Me.PV_Units = New System.Windows.Forms.TextBox()
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown()
        Me.lblLowDisplayRangeLabel = New System.Windows.Forms.Label()
        Me.DisplayRange = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboDecimalPlaces = New System.Windows.Forms.ComboBox()
        Me.PresetValue = New System.Windows.Forms.Panel()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Preset_signal_value = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridProfile = New System.Windows.Forms.DataGridView()
        Me.RelaySelect = New System.Windows.Forms.TabPage()
        Me.LabelRly1Dia = New System.Windows.Forms.Label()
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label()
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox()
        Me.Panelrelay = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Relay_title = New System.Windows.Forms.TextBox()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.SetPoint = New System.Windows.Forms.NumericUpDown()
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label()
        Me.DeadBand = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.lblDeadBandA = New System.Windows.Forms.Label()
        Me.HighBand = New System.Windows.Forms.NumericUpDown()
        Me.LowBand = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboRelay_Action = New System.Windows.Forms.ComboBox()
        Me.DisplayOptions = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboDisplayUpdate = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BatteryAlert = New System.Windows.Forms.CheckBox()
        Me.TripAlert = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BarGraph_Log_Vol = New System.Windows.Forms.RadioButton()
        Me.BarGraph_mA = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox()
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox()
        Me.labelMessage11Off = New System.Windows.Forms.Label()
        Me.labelMessage11On = New System.Windows.Forms.Label()
        Me.lblRelayMessage = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.TextBoxPV_units_message = New System.Windows.Forms.TextBox()
        Me.LabelDisplayMenu = New System.Windows.Forms.Label()
        Me.LabelNumber12 = New System.Windows.Forms.Label()
        Me.ResetRangesButton = New System.Windows.Forms.Button()
        Me.TextBoxSignalError = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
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
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox()
        Me.LabelNumber0 = New System.Windows.Forms.Label()
        Me.LabelMsgBHeader = New System.Windows.Forms.Label()
        Me.LabelMessageHeader = New System.Windows.Forms.Label()
        Me.LabelMsgAHeader = New System.Windows.Forms.Label()
        Me.LabelNumberHeader = New System.Windows.Forms.Label()
        Me.LabelAlertHeader = New System.Windows.Forms.Label()
        Me.LabelRangeHeader = New System.Windows.Forms.Label()
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox()
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage0 = New System.Windows.Forms.TextBox()
        Me.LabelNumber10 = New System.Windows.Forms.Label()
        Me.LabelNumber2 = New System.Windows.Forms.Label()
        Me.LabelNumber1 = New System.Windows.Forms.Label()
        Me.LabelNumber11 = New System.Windows.Forms.Label()
        Me.TextBoxmessage1 = New System.Windows.Forms.TextBox()
        Me.LabelNumber9 = New System.Windows.Forms.Label()
        Me.LabelNumber3 = New System.Windows.Forms.Label()
        Me.LabelNumber8 = New System.Windows.Forms.Label()
        Me.TextBoxmessage2 = New System.Windows.Forms.TextBox()
        Me.LabelNumber4 = New System.Windows.Forms.Label()
        Me.TextBoxmessage3 = New System.Windows.Forms.TextBox()
        Me.LabelNumber5 = New System.Windows.Forms.Label()
        Me.TextBoxmessage4 = New System.Windows.Forms.TextBox()
        Me.TextBoxmessage6 = New System.Windows.Forms.TextBox()
        Me.LabelNumber6 = New System.Windows.Forms.Label()
        Me.LabelNumber7 = New System.Windows.Forms.Label()
        Me.TextBoxmessage5 = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button()
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button()
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox()
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.SetPassKeyButton = New System.Windows.Forms.Button()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SetTagContactButton = New System.Windows.Forms.Button()
        Me.ReadTagButton = New System.Windows.Forms.Button()
        Me.Tag_No = New System.Windows.Forms.TextBox()
        Me.Contact = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ReadSetup = New System.Windows.Forms.Button()
        Me.clrMaxMin = New System.Windows.Forms.Button()
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ButtonDisplayTest = New System.Windows.Forms.Button()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelNullDigits.SuspendLayout()
        Me.PanelSignalSet.SuspendLayout()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFixedIcon.SuspendLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PresetValue.SuspendLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RelaySelect.SuspendLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrelay.SuspendLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.RangedTablePanel.SuspendLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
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
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.ClearLogData)
        Me.Panel3.Controls.Add(Me.Relay)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.Display_PV)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.mA_In)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(958, 53)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 458)
        Me.Panel3.TabIndex = 185
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.CausesValidation = False
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(1, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 18)
        Me.Label10.TabIndex = 412
        Me.Label10.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(5, 262)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(134, 25)
        Me.ReadDate.TabIndex = 411
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(1, 182)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 18)
        Me.Label12.TabIndex = 410
        Me.Label12.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(5, 202)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(134, 25)
        Me.ReadTime.TabIndex = 409
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(5, 385)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(134, 28)
        Me.ClearLogData.TabIndex = 402
        Me.ClearLogData.Text = "Clear Log Data"
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'Relay
        '
        Me.Relay.BackColor = System.Drawing.Color.White
        Me.Relay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relay.ForeColor = System.Drawing.Color.Black
        Me.Relay.Location = New System.Drawing.Point(5, 142)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(134, 25)
        Me.Relay.TabIndex = 399
        Me.Relay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(1, 122)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(5, 322)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(134, 28)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        '
        'Display_PV
        '
        Me.Display_PV.BackColor = System.Drawing.Color.White
        Me.Display_PV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_PV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_PV.ForeColor = System.Drawing.Color.Black
        Me.Display_PV.Location = New System.Drawing.Point(5, 82)
        Me.Display_PV.Name = "Display_PV"
        Me.Display_PV.Size = New System.Drawing.Size(134, 25)
        Me.Display_PV.TabIndex = 153
        Me.Display_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Process :"
        '
        'mA_In
        '
        Me.mA_In.BackColor = System.Drawing.Color.White
        Me.mA_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_In.ForeColor = System.Drawing.Color.Black
        Me.mA_In.Location = New System.Drawing.Point(5, 22)
        Me.mA_In.Name = "mA_In"
        Me.mA_In.Size = New System.Drawing.Size(134, 25)
        Me.mA_In.TabIndex = 149
        Me.mA_In.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Signal :"
        '
        'RawSignal
        '
        Me.RawSignal.BackColor = System.Drawing.Color.White
        Me.RawSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RawSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawSignal.ForeColor = System.Drawing.Color.Black
        Me.RawSignal.Location = New System.Drawing.Point(561, 55)
        Me.RawSignal.Name = "RawSignal"
        Me.RawSignal.Size = New System.Drawing.Size(115, 25)
        Me.RawSignal.TabIndex = 146
        Me.RawSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(456, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 21)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Raw signal"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1128, 25)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se" & _
            "nd configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Re" & _
            "trieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Re" & _
            "ad process data from device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Te" & _
            "mporarily save the configuration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Loa" & _
            "d temporarily saved configuration."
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
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The dev" & _
            "ice is out of sync."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Op" & _
            "ens a PDF document which contains the instructions."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sa" & _
            "ve the current configuration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lo" & _
            "ad a configuration file into the editor."
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ButtonDisplayTest)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(10, 517)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1106, 95)
        Me.PanelCal.TabIndex = 193
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.cbo_I_phone)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.V_Signal)
        Me.Panel7.Controls.Add(Me.mA_Signal)
        Me.Panel7.Controls.Add(Me.ButtonCal_0V)
        Me.Panel7.Controls.Add(Me.txtCal_0V)
        Me.Panel7.Controls.Add(Me.ButtonCal_0mA)
        Me.Panel7.Controls.Add(Me.txtCal_0mA)
        Me.Panel7.Controls.Add(Me.Set_10V_cal)
        Me.Panel7.Controls.Add(Me.txtCal50V)
        Me.Panel7.Controls.Add(Me.txtCal_10V)
        Me.Panel7.Controls.Add(Me.ButtonCal_50V)
        Me.Panel7.Controls.Add(Me.ButtonCal_20V)
        Me.Panel7.Controls.Add(Me.Set_0_10_mA_cal)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.RawSignal)
        Me.Panel7.Controls.Add(Me.txtCal50mA)
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal50mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(836, 86)
        Me.Panel7.TabIndex = 241
        '
        'cbo_I_phone
        '
        Me.cbo_I_phone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_I_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_I_phone.FormattingEnabled = True
        Me.cbo_I_phone.Items.AddRange(New Object() {"Android", "I Phone"})
        Me.cbo_I_phone.Location = New System.Drawing.Point(695, 3)
        Me.cbo_I_phone.Name = "cbo_I_phone"
        Me.cbo_I_phone.Size = New System.Drawing.Size(111, 24)
        Me.cbo_I_phone.TabIndex = 268
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label15.Location = New System.Drawing.Point(456, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 21)
        Me.Label15.TabIndex = 260
        Me.Label15.Text = "V signal"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label9.Location = New System.Drawing.Point(456, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 21)
        Me.Label9.TabIndex = 259
        Me.Label9.Text = "mA signal"
        '
        'V_Signal
        '
        Me.V_Signal.BackColor = System.Drawing.Color.White
        Me.V_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V_Signal.ForeColor = System.Drawing.Color.Black
        Me.V_Signal.Location = New System.Drawing.Point(561, 28)
        Me.V_Signal.Name = "V_Signal"
        Me.V_Signal.Size = New System.Drawing.Size(115, 25)
        Me.V_Signal.TabIndex = 258
        Me.V_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mA_Signal
        '
        Me.mA_Signal.BackColor = System.Drawing.Color.White
        Me.mA_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_Signal.ForeColor = System.Drawing.Color.Black
        Me.mA_Signal.Location = New System.Drawing.Point(561, 0)
        Me.mA_Signal.Name = "mA_Signal"
        Me.mA_Signal.Size = New System.Drawing.Size(115, 25)
        Me.mA_Signal.TabIndex = 257
        Me.mA_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonCal_0V
        '
        Me.ButtonCal_0V.BackColor = System.Drawing.Color.Thistle
        Me.ButtonCal_0V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0V.Location = New System.Drawing.Point(297, 4)
        Me.ButtonCal_0V.Name = "ButtonCal_0V"
        Me.ButtonCal_0V.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_0V.TabIndex = 256
        Me.ButtonCal_0V.Text = "0V"
        Me.ButtonCal_0V.UseVisualStyleBackColor = False
        '
        'txtCal_0V
        '
        Me.txtCal_0V.BackColor = System.Drawing.Color.White
        Me.txtCal_0V.Location = New System.Drawing.Point(354, 4)
        Me.txtCal_0V.Name = "txtCal_0V"
        Me.txtCal_0V.ReadOnly = True
        Me.txtCal_0V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_0V.TabIndex = 255
        '
        'ButtonCal_0mA
        '
        Me.ButtonCal_0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal_0mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0mA.Location = New System.Drawing.Point(76, 4)
        Me.ButtonCal_0mA.Name = "ButtonCal_0mA"
        Me.ButtonCal_0mA.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_0mA.TabIndex = 254
        Me.ButtonCal_0mA.Text = "0mA"
        Me.ButtonCal_0mA.UseVisualStyleBackColor = False
        '
        'txtCal_0mA
        '
        Me.txtCal_0mA.BackColor = System.Drawing.Color.White
        Me.txtCal_0mA.Location = New System.Drawing.Point(133, 3)
        Me.txtCal_0mA.Name = "txtCal_0mA"
        Me.txtCal_0mA.ReadOnly = True
        Me.txtCal_0mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_0mA.TabIndex = 253
        '
        'Set_10V_cal
        '
        Me.Set_10V_cal.BackColor = System.Drawing.Color.Thistle
        Me.Set_10V_cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Set_10V_cal.Location = New System.Drawing.Point(224, 3)
        Me.Set_10V_cal.Name = "Set_10V_cal"
        Me.Set_10V_cal.Size = New System.Drawing.Size(68, 22)
        Me.Set_10V_cal.TabIndex = 252
        Me.Set_10V_cal.Text = "Set V"
        Me.Set_10V_cal.UseVisualStyleBackColor = False
        '
        'txtCal50V
        '
        Me.txtCal50V.BackColor = System.Drawing.Color.White
        Me.txtCal50V.Location = New System.Drawing.Point(354, 58)
        Me.txtCal50V.Name = "txtCal50V"
        Me.txtCal50V.ReadOnly = True
        Me.txtCal50V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal50V.TabIndex = 251
        '
        'txtCal_10V
        '
        Me.txtCal_10V.BackColor = System.Drawing.Color.White
        Me.txtCal_10V.Location = New System.Drawing.Point(354, 30)
        Me.txtCal_10V.Name = "txtCal_10V"
        Me.txtCal_10V.ReadOnly = True
        Me.txtCal_10V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_10V.TabIndex = 250
        '
        'ButtonCal_50V
        '
        Me.ButtonCal_50V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_50V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_50V.Location = New System.Drawing.Point(297, 58)
        Me.ButtonCal_50V.Name = "ButtonCal_50V"
        Me.ButtonCal_50V.Size = New System.Drawing.Size(55, 23)
        Me.ButtonCal_50V.TabIndex = 249
        Me.ButtonCal_50V.Text = "50V"
        Me.ButtonCal_50V.UseVisualStyleBackColor = False
        '
        'ButtonCal_20V
        '
        Me.ButtonCal_20V.BackColor = System.Drawing.Color.Thistle
        Me.ButtonCal_20V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_20V.Location = New System.Drawing.Point(297, 30)
        Me.ButtonCal_20V.Name = "ButtonCal_20V"
        Me.ButtonCal_20V.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_20V.TabIndex = 248
        Me.ButtonCal_20V.Text = "20V"
        Me.ButtonCal_20V.UseVisualStyleBackColor = False
        '
        'Set_0_10_mA_cal
        '
        Me.Set_0_10_mA_cal.BackColor = System.Drawing.Color.PeachPuff
        Me.Set_0_10_mA_cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Set_0_10_mA_cal.Location = New System.Drawing.Point(3, 3)
        Me.Set_0_10_mA_cal.Name = "Set_0_10_mA_cal"
        Me.Set_0_10_mA_cal.Size = New System.Drawing.Size(68, 22)
        Me.Set_0_10_mA_cal.TabIndex = 241
        Me.Set_0_10_mA_cal.Text = "Set mA"
        Me.Set_0_10_mA_cal.UseVisualStyleBackColor = False
        '
        'txtCal50mA
        '
        Me.txtCal50mA.BackColor = System.Drawing.Color.White
        Me.txtCal50mA.Location = New System.Drawing.Point(133, 58)
        Me.txtCal50mA.Name = "txtCal50mA"
        Me.txtCal50mA.ReadOnly = True
        Me.txtCal50mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal50mA.TabIndex = 117
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(133, 30)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal20mA.TabIndex = 116
        '
        'ButtonCal50mA
        '
        Me.ButtonCal50mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50mA.Location = New System.Drawing.Point(76, 57)
        Me.ButtonCal50mA.Name = "ButtonCal50mA"
        Me.ButtonCal50mA.Size = New System.Drawing.Size(55, 24)
        Me.ButtonCal50mA.TabIndex = 113
        Me.ButtonCal50mA.Text = "50mA"
        Me.ButtonCal50mA.UseVisualStyleBackColor = False
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(76, 30)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal20mA.TabIndex = 112
        Me.ButtonCal20mA.Text = "20mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(1017, 6)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(82, 44)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "Reset"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(844, 6)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(83, 44)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(933, 6)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(82, 44)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.RelaySelect)
        Me.TabControl1.Controls.Add(Me.DisplayOptions)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(950, 487)
        Me.TabControl1.TabIndex = 194
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.Panel9)
        Me.Sensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(942, 458)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Process Scaling"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.Controls.Add(Me.PanelNullDigits)
        Me.Panel9.Controls.Add(Me.ButtonConDiagram)
        Me.Panel9.Controls.Add(Me.PanelSignalSet)
        Me.Panel9.Controls.Add(Me.PanelFixedIcon)
        Me.Panel9.Controls.Add(Me.PresetInput)
        Me.Panel9.Controls.Add(Me.SetX_Y)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.lblHighDisplayRangeLabel)
        Me.Panel9.Controls.Add(Me.PV_Units)
        Me.Panel9.Controls.Add(Me.ProfileOutHi)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.ProfileOutLo)
        Me.Panel9.Controls.Add(Me.lblLowDisplayRangeLabel)
        Me.Panel9.Controls.Add(Me.DisplayRange)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Controls.Add(Me.cboDecimalPlaces)
        Me.Panel9.Controls.Add(Me.PresetValue)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.PanelSegments)
        Me.Panel9.Controls.Add(Me.DataGridProfile)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(3, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(929, 449)
        Me.Panel9.TabIndex = 326
        '
        'PanelNullDigits
        '
        Me.PanelNullDigits.Controls.Add(Me.ComboBoxNullDigits)
        Me.PanelNullDigits.Controls.Add(Me.Label1)
        Me.PanelNullDigits.Location = New System.Drawing.Point(10, 389)
        Me.PanelNullDigits.Name = "PanelNullDigits"
        Me.PanelNullDigits.Size = New System.Drawing.Size(624, 55)
        Me.PanelNullDigits.TabIndex = 405
        '
        'ComboBoxNullDigits
        '
        Me.ComboBoxNullDigits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNullDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxNullDigits.FormattingEnabled = True
        Me.ComboBoxNullDigits.Items.AddRange(New Object() {"Not Set", "Digit 4 XXX000", "Digit 5 XXXX00", "Digit 6 XXXXX0"})
        Me.ComboBoxNullDigits.Location = New System.Drawing.Point(234, 22)
        Me.ComboBoxNullDigits.Name = "ComboBoxNullDigits"
        Me.ComboBoxNullDigits.Size = New System.Drawing.Size(143, 26)
        Me.ComboBoxNullDigits.TabIndex = 431
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 3)
        Me.Label1.Name = "Label1"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
