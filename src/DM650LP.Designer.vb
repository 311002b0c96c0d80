Partial Class DM650LP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650LP))
        Me.DataSet1 = New System.Data.DataSet
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ClearLogData = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.ReadDate = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ReadTime = New System.Windows.Forms.Label
        Me.Maths_corrected_mA = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Relay = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.SyncClock = New System.Windows.Forms.Button
        Me.Display_PV = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.mA_In = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ElectricalSignal = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Calibration = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton
        Me.PanelCal = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtCal20mA = New System.Windows.Forms.TextBox
        Me.txtCal4mA = New System.Windows.Forms.TextBox
        Me.ButtonCal20mA = New System.Windows.Forms.Button
        Me.ButtonCal4mA = New System.Windows.Forms.Button
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.cmdReadCal = New System.Windows.Forms.Button
        Me.ExitCal = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.RelaySelect = New System.Windows.Forms.TabPage
        Me.LabelRly1Dia = New System.Windows.Forms.Label
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panelrelay = New System.Windows.Forms.Panel
        Me.Relay_title = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.lblSetpointA = New System.Windows.Forms.Label
        Me.SetPoint = New System.Windows.Forms.NumericUpDown
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label
        Me.lblHighBandA = New System.Windows.Forms.Label
        Me.lblDeadBandA = New System.Windows.Forms.Label
        Me.LowBand = New System.Windows.Forms.NumericUpDown
        Me.HighBand = New System.Windows.Forms.NumericUpDown
        Me.DeadBand = New System.Windows.Forms.NumericUpDown
        Me.cboRelay_Action = New System.Windows.Forms.ComboBox
        Me.DisplayOptions = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.TripAlert = New System.Windows.Forms.CheckBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BarGraph_Log_Vol = New System.Windows.Forms.RadioButton
        Me.BarGraph_mA = New System.Windows.Forms.RadioButton
        Me.Sensor = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.ButtonConDiagram = New System.Windows.Forms.Button
        Me.PanelFixedIcon = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.TemperatureIcon = New System.Windows.Forms.ComboBox
        Me.PanelNullDigits = New System.Windows.Forms.Panel
        Me.ComboBoxNullDigits = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SetX_Y = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.PV_Units = New System.Windows.Forms.TextBox
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.DisplayRange = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboDecimalPlaces = New System.Windows.Forms.ComboBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label93 = New System.Windows.Forms.Label
        Me.Preset_mA_value = New System.Windows.Forms.NumericUpDown
        Me.PresetInput = New System.Windows.Forms.CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboMaths1 = New System.Windows.Forms.ComboBox
        Me.PanelSegments = New System.Windows.Forms.Panel
        Me.segments = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGridProfile = New System.Windows.Forms.DataGridView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.MessageLoopLoss = New System.Windows.Forms.ComboBox
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox
        Me.LabelDisplayMsgNumCurrentLoop = New System.Windows.Forms.Label
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox
        Me.labelMessage11Off = New System.Windows.Forms.Label
        Me.labelMessage11On = New System.Windows.Forms.Label
        Me.lblRelayMessage = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox
        Me.LabelDisplayMenu = New System.Windows.Forms.Label
        Me.ResetRangesButton = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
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
        Me.LabelNumber12 = New System.Windows.Forms.Label
        Me.TextBoxPV_units_message = New System.Windows.Forms.TextBox
        Me.LabelNumber11 = New System.Windows.Forms.Label
        Me.TextBoxSignalError = New System.Windows.Forms.TextBox
        Me.TextBoxMsgNotDisplayed = New System.Windows.Forms.TextBox
        Me.LabelNumber0 = New System.Windows.Forms.Label
        Me.LabelMessageHeader = New System.Windows.Forms.Label
        Me.LabelNumberHeader = New System.Windows.Forms.Label
        Me.TextBoxDateTimeNow = New System.Windows.Forms.TextBox
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox
        Me.LabelNumber10 = New System.Windows.Forms.Label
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
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.SetPassKeyButton = New System.Windows.Forms.Button
        Me.ReadID = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.SetTagContactButton = New System.Windows.Forms.Button
        Me.ReadTagButton = New System.Windows.Forms.Button
        Me.Tag_No = New System.Windows.Forms.TextBox
        Me.Contact = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.ReadSetup = New System.Windows.Forms.Button
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.clrMaxMin = New System.Windows.Forms.Button
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.ButtonDisplayTest = New System.Windows.Forms.Button
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.RelaySelect.SuspendLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrelay.SuspendLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayOptions.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelFixedIcon.SuspendLayout()
        Me.PanelNullDigits.SuspendLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.Preset_mA_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel14.SuspendLayout()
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
        'DataSet1
        Me.DataSet1.DataSetName = "NewDataSet"
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ClearLogData)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.Maths_corrected_mA)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Relay)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.Display_PV)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.mA_In)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(967, 53)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 458)
        Me.Panel3.TabIndex = 185
        'ClearLogData
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(9, 385)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(134, 24)
        Me.ClearLogData.TabIndex = 413
        Me.ClearLogData.Text = "Clear Log Data"
        Me.ClearLogData.UseVisualStyleBackColor = False
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.CausesValidation = False
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(2, 289)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 18)
        Me.Label18.TabIndex = 412
        Me.Label18.Text = "Date :"
        'ReadDate
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(9, 309)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(134, 25)
        Me.ReadDate.TabIndex = 411
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(2, 233)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 18)
        Me.Label19.TabIndex = 410
        Me.Label19.Text = "Time :"
        'ReadTime
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(9, 253)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(134, 25)
        Me.ReadTime.TabIndex = 409
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Maths_corrected_mA
        Me.Maths_corrected_mA.BackColor = System.Drawing.Color.White
        Me.Maths_corrected_mA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Maths_corrected_mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Maths_corrected_mA.ForeColor = System.Drawing.Color.Black
        Me.Maths_corrected_mA.Location = New System.Drawing.Point(9, 85)
        Me.Maths_corrected_mA.Name = "Maths_corrected_mA"
        Me.Maths_corrected_mA.Size = New System.Drawing.Size(134, 25)
        Me.Maths_corrected_mA.TabIndex = 405
        Me.Maths_corrected_mA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(2, 65)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(128, 18)
        Me.Label60.TabIndex = 404
        Me.Label60.Text = "mA with Maths :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'Relay
        Me.Relay.BackColor = System.Drawing.Color.White
        Me.Relay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relay.ForeColor = System.Drawing.Color.Black
        Me.Relay.Location = New System.Drawing.Point(9, 197)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(134, 25)
        Me.Relay.TabIndex = 399
        Me.Relay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label79
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(2, 177)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        'SyncClock
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(9, 346)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(134, 24)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        'Display_PV
        Me.Display_PV.BackColor = System.Drawing.Color.White
        Me.Display_PV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_PV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_PV.ForeColor = System.Drawing.Color.Black
        Me.Display_PV.Location = New System.Drawing.Point(9, 141)
        Me.Display_PV.Name = "Display_PV"
        Me.Display_PV.Size = New System.Drawing.Size(134, 25)
        Me.Display_PV.TabIndex = 153
        Me.Display_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Process :"
        'mA_In
        Me.mA_In.BackColor = System.Drawing.Color.White
        Me.mA_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_In.ForeColor = System.Drawing.Color.Black
        Me.mA_In.Location = New System.Drawing.Point(9, 29)
        Me.mA_In.Name = "mA_In"
        Me.mA_In.Size = New System.Drawing.Size(134, 25)
        Me.mA_In.TabIndex = 149
        Me.mA_In.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Loop Signal (mA) :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ElectricalSignal
        Me.ElectricalSignal.BackColor = System.Drawing.Color.White
        Me.ElectricalSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSignal.ForeColor = System.Drawing.Color.Black
        Me.ElectricalSignal.Location = New System.Drawing.Point(171, 30)
        Me.ElectricalSignal.Name = "ElectricalSignal"
        Me.ElectricalSignal.Size = New System.Drawing.Size(86, 25)
        Me.ElectricalSignal.TabIndex = 146
        Me.ElectricalSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(168, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Raw mA"
        'Timer1
        Me.Timer1.Interval = 1000
        'ToolStrip1
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1129, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripSeparator2
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'ToolStripButtonWrite
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripButtonRead
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ToolStripSeparator1
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'READPROCESS
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton1WorkingSave
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Te" & _
            "mporarily save the configuration."
        'ToolStripButton1WorkingLoad
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily" & _
            " saved configuration."
        'ToolStripWarning
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.Color.Red
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out o" & _
            "f sync."
        Me.ToolStripWarning.Visible = False
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'Help
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF do" & _
            "cument which contains the instructions."
        'ToolStripSeparator4
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'Calibration
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        'ToolStripButtonFileSave
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current" & _
            " configuration to a file."
        'ToolStripButtonFileLoad
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a config" & _
            "uration file into the editor."
        'PanelCal
        Me.PanelCal.Controls.Add(Me.ButtonDisplayTest)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(10, 521)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(947, 74)
        Me.PanelCal.TabIndex = 193
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.ElectricalSignal)
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.txtCal4mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal4mA)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(264, 65)
        Me.Panel7.TabIndex = 241
        'txtCal20mA
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(81, 35)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal20mA.TabIndex = 117
        'txtCal4mA
        Me.txtCal4mA.BackColor = System.Drawing.Color.White
        Me.txtCal4mA.Location = New System.Drawing.Point(81, 10)
        Me.txtCal4mA.Name = "txtCal4mA"
        Me.txtCal4mA.ReadOnly = True
        Me.txtCal4mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal4mA.TabIndex = 116
        'ButtonCal20mA
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(3, 37)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal20mA.TabIndex = 113
        Me.ButtonCal20mA.Text = "20mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        'ButtonCal4mA
        Me.ButtonCal4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal4mA.Location = New System.Drawing.Point(3, 9)
        Me.ButtonCal4mA.Name = "ButtonCal4mA"
        Me.ButtonCal4mA.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal4mA.TabIndex = 112
        Me.ButtonCal4mA.Text = "4mA"
        Me.ButtonCal4mA.UseVisualStyleBackColor = False
        'ButtonFactoryReset
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(858, 8)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(74, 41)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "MASTER RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        'cmdReadCal
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(698, 8)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(74, 41)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        'ExitCal
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(778, 8)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(74, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
        'Timer2
        Me.Timer2.Interval = 300
        'Timer3
        Me.Timer3.Interval = 300
        'Timer4
        Me.Timer4.Interval = 300
        'Timer5
        Me.Timer5.Interval = 300
        'RelaySelect
        Me.RelaySelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RelaySelect.Controls.Add(Me.LabelRly1Dia)
        Me.RelaySelect.Controls.Add(Me.LabelRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRly1Dia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.Label2)
        Me.RelaySelect.Controls.Add(Me.Panelrelay)
        Me.RelaySelect.Controls.Add(Me.cboRelay_Action)
        Me.RelaySelect.Location = New System.Drawing.Point(4, 25)
        Me.RelaySelect.Name = "RelaySelect"
        Me.RelaySelect.Size = New System.Drawing.Size(942, 458)
        Me.RelaySelect.TabIndex = 4
        Me.RelaySelect.Text = "Relay Options"
        'LabelRly1Dia
        Me.LabelRly1Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New System.Drawing.Point(265, 226)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 405
        Me.LabelRly1Dia.Text = "Relay  Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'LabelRlyKeyDia
        Me.LabelRlyKeyDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(610, 226)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(112, 26)
        Me.LabelRlyKeyDia.TabIndex = 404
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PictureBoxRly1Dia
        Me.PictureBoxRly1Dia.Image = CType(resources.GetObject("PictureBoxRly1Dia.Image"), System.Drawing.Image)
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(269, 257)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.TabIndex = 403
        Me.PictureBoxRly1Dia.TabStop = False
        'PictureBoxRlyKeyDia
        Me.PictureBoxRlyKeyDia.Image = CType(resources.GetObject("PictureBoxRlyKeyDia.Image"), System.Drawing.Image)
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(610, 257)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.TabIndex = 402
        Me.PictureBoxRlyKeyDia.TabStop = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(169, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 20)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Relay Function :"
        'Panelrelay
        Me.Panelrelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelrelay.Controls.Add(Me.Relay_title)
        Me.Panelrelay.Controls.Add(Me.Label90)
        Me.Panelrelay.Controls.Add(Me.lblSetpointA)
        Me.Panelrelay.Controls.Add(Me.SetPoint)
        Me.Panelrelay.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panelrelay.Controls.Add(Me.lblHighBandA)
        Me.Panelrelay.Controls.Add(Me.lblDeadBandA)
        Me.Panelrelay.Controls.Add(Me.LowBand)
        Me.Panelrelay.Controls.Add(Me.HighBand)
        Me.Panelrelay.Controls.Add(Me.DeadBand)
        Me.Panelrelay.Location = New System.Drawing.Point(309, 66)
        Me.Panelrelay.Name = "Panelrelay"
        Me.Panelrelay.Size = New System.Drawing.Size(367, 155)
        Me.Panelrelay.TabIndex = 267
        'Relay_title
        Me.Relay_title.BackColor = System.Drawing.Color.AliceBlue
        Me.Relay_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Relay_title.ForeColor = System.Drawing.Color.Blue
        Me.Relay_title.Location = New System.Drawing.Point(199, 7)
        Me.Relay_title.MaxLength = 10
        Me.Relay_title.Name = "Relay_title"
        Me.Relay_title.Size = New System.Drawing.Size(141, 20)
        Me.Relay_title.TabIndex = 394
        Me.Relay_title.Text = "RELAY "
        Me.Relay_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label90
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(64, 5)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(103, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblSetpointA
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(14, 58)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(153, 20)
        Me.lblSetpointA.TabIndex = 253
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'SetPoint
        Me.SetPoint.DecimalPlaces = 1
        Me.SetPoint.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint.Location = New System.Drawing.Point(199, 58)
        Me.SetPoint.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint.Name = "SetPoint"
        Me.SetPoint.Size = New System.Drawing.Size(141, 22)
        Me.SetPoint.TabIndex = 258
        Me.SetPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblOut1ProcessUnits
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(11, 39)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(191, 16)
        Me.lblOut1ProcessUnits.TabIndex = 254
        Me.lblOut1ProcessUnits.Text = "Enter in Process Unit"
        'lblHighBandA
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(14, 86)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(153, 20)
        Me.lblHighBandA.TabIndex = 256
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDeadBandA
        Me.lblDeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New System.Drawing.Point(14, 114)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(153, 20)
        Me.lblDeadBandA.TabIndex = 257
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LowBand
        Me.LowBand.DecimalPlaces = 1
        Me.LowBand.ForeColor = System.Drawing.Color.Blue
        Me.LowBand.Location = New System.Drawing.Point(199, 86)
        Me.LowBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand.Name = "LowBand"
        Me.LowBand.Size = New System.Drawing.Size(141, 22)
        Me.LowBand.TabIndex = 261
        Me.LowBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'HighBand
        Me.HighBand.DecimalPlaces = 1
        Me.HighBand.ForeColor = System.Drawing.Color.Blue
        Me.HighBand.Location = New System.Drawing.Point(199, 58)
        Me.HighBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand.Name = "HighBand"
        Me.HighBand.Size = New System.Drawing.Size(141, 22)
        Me.HighBand.TabIndex = 259
        Me.HighBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'DeadBand
        Me.DeadBand.DecimalPlaces = 1
        Me.DeadBand.ForeColor = System.Drawing.Color.Blue
        Me.DeadBand.Location = New System.Drawing.Point(199, 114)
        Me.DeadBand.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand.Name = "DeadBand"
        Me.DeadBand.Size = New System.Drawing.Size(141, 22)
        Me.DeadBand.TabIndex = 260
        Me.DeadBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cboRelay_Action
        Me.cboRelay_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_Action.FormattingEnabled = True
        Me.cboRelay_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (PV > Setpoint = On)", "HIGH CONTROL   (PV > Setpoint = Off)", "LOW ALARM         (PV < Setpoint = On)", "LOW CONTROL    (PV < Setpoint = Off)", "BAND  INSIDE        (PV Inside Band =  On)", "BAND  OUTSIDE    (PV Outside Band = On)"})
        Me.cboRelay_Action.Location = New System.Drawing.Point(309, 22)
        Me.cboRelay_Action.Name = "cboRelay_Action"
        Me.cboRelay_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelay_Action.TabIndex = 255
        'DisplayOptions
        Me.DisplayOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayOptions.Controls.Add(Me.Panel11)
        Me.DisplayOptions.Controls.Add(Me.Panel10)
        Me.DisplayOptions.Location = New System.Drawing.Point(4, 25)
        Me.DisplayOptions.Name = "DisplayOptions"
        Me.DisplayOptions.Size = New System.Drawing.Size(942, 458)
        Me.DisplayOptions.TabIndex = 5
        Me.DisplayOptions.Text = "Basic Display Options"
        'Panel11
        Me.Panel11.BackColor = System.Drawing.Color.LightCyan
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.TripAlert)
        Me.Panel11.Location = New System.Drawing.Point(21, 165)
        Me.Panel11.Name = "Panel11"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub


End Class
