Partial Class DM650RT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650RT))
        Me.DataSet1 = New System.Data.DataSet
        Me.Batch_count = New System.Windows.Forms.Panel
        Me.reset_batch = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.BatchCount = New System.Windows.Forms.Label
        Me.ResetTotal = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Total_count = New System.Windows.Forms.Label
        Me.ClearLogData = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.ReadDate = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ReadTime = New System.Windows.Forms.Label
        Me.Relay = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.SyncClock = New System.Windows.Forms.Button
        Me.Display_Rate = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.elec_signal = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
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
        Me.ButtonCal_0V = New System.Windows.Forms.Button
        Me.txtCal_0V = New System.Windows.Forms.TextBox
        Me.ButtonCal_0mA = New System.Windows.Forms.Button
        Me.txtCal_0mA = New System.Windows.Forms.TextBox
        Me.Set_10V_cal = New System.Windows.Forms.Button
        Me.txtCal50V = New System.Windows.Forms.TextBox
        Me.txtCal_10V = New System.Windows.Forms.TextBox
        Me.ButtonCal_50V = New System.Windows.Forms.Button
        Me.ButtonCal_20V = New System.Windows.Forms.Button
        Me.Set_0_10_mA_cal = New System.Windows.Forms.Button
        Me.txtCal50mA = New System.Windows.Forms.TextBox
        Me.txtCal20mA = New System.Windows.Forms.TextBox
        Me.ButtonCal50mA = New System.Windows.Forms.Button
        Me.ButtonCal20mA = New System.Windows.Forms.Button
        Me.V_Signal = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.mA_Signal = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.RawSignal = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.ButtonFactoryReset = New System.Windows.Forms.Button
        Me.cmdReadCal = New System.Windows.Forms.Button
        Me.ExitCal = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.RelaySelect = New System.Windows.Forms.TabPage
        Me.Label90 = New System.Windows.Forms.Label
        Me.Relay_title = New System.Windows.Forms.TextBox
        Me.RelaySource = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PanelPulseDuration = New System.Windows.Forms.Panel
        Me.CboPulseDuration = New System.Windows.Forms.ComboBox
        Me.LabelPulse = New System.Windows.Forms.Label
        Me.Panelrelay = New System.Windows.Forms.Panel
        Me.lblSetpointA = New System.Windows.Forms.Label
        Me.SetPoint = New System.Windows.Forms.NumericUpDown
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label
        Me.lblHighBandA = New System.Windows.Forms.Label
        Me.lblDeadBandA = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LowBand = New System.Windows.Forms.NumericUpDown
        Me.HighBand = New System.Windows.Forms.NumericUpDown
        Me.cboRelay_Action = New System.Windows.Forms.ComboBox
        Me.DeadBand = New System.Windows.Forms.NumericUpDown
        Me.DisplayOptions = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DisplayVariables = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.BatteryAlert = New System.Windows.Forms.CheckBox
        Me.TripAlert = New System.Windows.Forms.CheckBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BarGraph_Log_Vol = New System.Windows.Forms.RadioButton
        Me.BarGraph_mA = New System.Windows.Forms.RadioButton
        Me.Rate = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.PresetInput = New System.Windows.Forms.CheckBox
        Me.PresetValue = New System.Windows.Forms.Panel
        Me.Label93 = New System.Windows.Forms.Label
        Me.Preset_signal_value = New System.Windows.Forms.NumericUpDown
        Me.PanelSignalSet = New System.Windows.Forms.Panel
        Me.Label69 = New System.Windows.Forms.Label
        Me.MinSignal = New System.Windows.Forms.NumericUpDown
        Me.Label67 = New System.Windows.Forms.Label
        Me.MaxSignal = New System.Windows.Forms.NumericUpDown
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.RadButtInmA = New System.Windows.Forms.RadioButton
        Me.RadButtInVolts = New System.Windows.Forms.RadioButton
        Me.ButtonConDiagram = New System.Windows.Forms.Button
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
        Me.Label5 = New System.Windows.Forms.Label
        Me.PanelSegments = New System.Windows.Forms.Panel
        Me.segments = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGridProfile = New System.Windows.Forms.DataGridView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Totalise = New System.Windows.Forms.TabPage
        Me.total_display_range = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboTotalDP = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.BatchReset = New System.Windows.Forms.NumericUpDown
        Me.Label71 = New System.Windows.Forms.Label
        Me.cboUp_down = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TotalUnits = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TotalReset_A_count_down = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.TotalReset_A = New System.Windows.Forms.NumericUpDown
        Me.totalstart_A = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.TimeBase_A = New System.Windows.Forms.ComboBox
        Me.Divisor_A = New System.Windows.Forms.NumericUpDown
        Me.Factor_A = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CboAdvancedDisplayAction = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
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
        Me.NumericUpDownRange1 = New System.Windows.Forms.NumericUpDown
        Me.LabelMsgBHeader = New System.Windows.Forms.Label
        Me.LabelMsgAHeader = New System.Windows.Forms.Label
        Me.LabelAlertHeader = New System.Windows.Forms.Label
        Me.LabelRangeHeader = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Label65 = New System.Windows.Forms.Label
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.LabelNumber0 = New System.Windows.Forms.Label
        Me.LabelMessageHeader = New System.Windows.Forms.Label
        Me.LabelNumberHeader = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox
        Me.LabelNumber10 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.LabelNumber11 = New System.Windows.Forms.Label
        Me.LabelNumber8 = New System.Windows.Forms.Label
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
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
        Me.Batch_count.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.RelaySelect.SuspendLayout()
        Me.PanelPulseDuration.SuspendLayout()
        Me.Panelrelay.SuspendLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Rate.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PresetValue.SuspendLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSignalSet.SuspendLayout()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Totalise.SuspendLayout()
        CType(Me.BatchReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalReset_A_count_down, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalReset_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.totalstart_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Divisor_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Factor_A, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel15.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        'Batch_count
        '
        Me.Batch_count.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Batch_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Batch_count.Controls.Add(Me.reset_batch)
        Me.Batch_count.Controls.Add(Me.Label32)
        Me.Batch_count.Controls.Add(Me.BatchCount)
        Me.Batch_count.Controls.Add(Me.ResetTotal)
        Me.Batch_count.Controls.Add(Me.Label24)
        Me.Batch_count.Controls.Add(Me.Total_count)
        Me.Batch_count.Controls.Add(Me.ClearLogData)
        Me.Batch_count.Controls.Add(Me.Label18)
        Me.Batch_count.Controls.Add(Me.ReadDate)
        Me.Batch_count.Controls.Add(Me.Label19)
        Me.Batch_count.Controls.Add(Me.ReadTime)
        Me.Batch_count.Controls.Add(Me.Relay)
        Me.Batch_count.Controls.Add(Me.Label79)
        Me.Batch_count.Controls.Add(Me.SyncClock)
        Me.Batch_count.Controls.Add(Me.Display_Rate)
        Me.Batch_count.Controls.Add(Me.Label11)
        Me.Batch_count.Controls.Add(Me.elec_signal)
        Me.Batch_count.Controls.Add(Me.Label13)
        Me.Batch_count.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Batch_count.Location = New System.Drawing.Point(890, 53)
        Me.Batch_count.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Batch_count.Name = "Batch_count"
        Me.Batch_count.Size = New System.Drawing.Size(227, 462)
        Me.Batch_count.TabIndex = 185
        '
        'reset_batch
        '
        Me.reset_batch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.reset_batch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.reset_batch.Location = New System.Drawing.Point(112, 386)
        Me.reset_batch.Name = "reset_batch"
        Me.reset_batch.Size = New System.Drawing.Size(110, 30)
        Me.reset_batch.TabIndex = 420
        Me.reset_batch.Text = "Reset Batch"
        Me.reset_batch.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 203)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(61, 18)
        Me.Label32.TabIndex = 419
        Me.Label32.Text = "Batch :"
        '
        'BatchCount
        '
        Me.BatchCount.BackColor = System.Drawing.Color.White
        Me.BatchCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BatchCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchCount.ForeColor = System.Drawing.Color.Black
        Me.BatchCount.Location = New System.Drawing.Point(6, 221)
        Me.BatchCount.Name = "BatchCount"
        Me.BatchCount.Size = New System.Drawing.Size(195, 25)
        Me.BatchCount.TabIndex = 418
        Me.BatchCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ResetTotal
        '
        Me.ResetTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ResetTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ResetTotal.Location = New System.Drawing.Point(112, 422)
        Me.ResetTotal.Name = "ResetTotal"
        Me.ResetTotal.Size = New System.Drawing.Size(110, 30)
        Me.ResetTotal.TabIndex = 417
        Me.ResetTotal.Text = "Reset Total"
        Me.ResetTotal.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 18)
        Me.Label24.TabIndex = 415
        Me.Label24.Text = "Total :"
        '
        'Total_count
        '
        Me.Total_count.BackColor = System.Drawing.Color.White
        Me.Total_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Total_count.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_count.ForeColor = System.Drawing.Color.Black
        Me.Total_count.Location = New System.Drawing.Point(10, 169)
        Me.Total_count.Name = "Total_count"
        Me.Total_count.Size = New System.Drawing.Size(195, 25)
        Me.Total_count.TabIndex = 414
        Me.Total_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(12, 422)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(94, 29)
        Me.ClearLogData.TabIndex = 413
        Me.ClearLogData.Text = "Clear Log "
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.CausesValidation = False
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(109, 312)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 18)
        Me.Label18.TabIndex = 412
        Me.Label18.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(112, 330)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(79, 25)
        Me.ReadDate.TabIndex = 411
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(3, 310)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 18)
        Me.Label19.TabIndex = 410
        Me.Label19.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(12, 330)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(79, 25)
        Me.ReadTime.TabIndex = 409
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Relay
        '
        Me.Relay.BackColor = System.Drawing.Color.White
        Me.Relay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relay.ForeColor = System.Drawing.Color.Black
        Me.Relay.Location = New System.Drawing.Point(12, 278)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(134, 25)
        Me.Relay.TabIndex = 399
        Me.Relay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(9, 252)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(12, 386)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(94, 30)
        Me.SyncClock.TabIndex = 397
        Me.SyncClock.Text = "Sync Clock"
        Me.SyncClock.UseVisualStyleBackColor = False
        '
        'Display_Rate
        '
        Me.Display_Rate.BackColor = System.Drawing.Color.White
        Me.Display_Rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Rate.ForeColor = System.Drawing.Color.Black
        Me.Display_Rate.Location = New System.Drawing.Point(10, 115)
        Me.Display_Rate.Name = "Display_Rate"
        Me.Display_Rate.Size = New System.Drawing.Size(195, 25)
        Me.Display_Rate.TabIndex = 153
        Me.Display_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Rate :"
        '
        'elec_signal
        '
        Me.elec_signal.BackColor = System.Drawing.Color.White
        Me.elec_signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.elec_signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elec_signal.ForeColor = System.Drawing.Color.Black
        Me.elec_signal.Location = New System.Drawing.Point(10, 30)
        Me.elec_signal.Name = "elec_signal"
        Me.elec_signal.Size = New System.Drawing.Size(195, 25)
        Me.elec_signal.TabIndex = 149
        Me.elec_signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Signal"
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
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome " & _
            "screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send confi" & _
            "guration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve c" & _
            "onfiguration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data " & _
            "from device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily " & _
            "save the configuration."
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
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document" & _
            " which contains the instructions."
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
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a" & _
            " configuration file into the editor."
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ButtonDisplayTest)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(10, 521)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1107, 90)
        Me.PanelCal.TabIndex = 193
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Panel7.Controls.Add(Me.txtCal50mA)
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal50mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Controls.Add(Me.V_Signal)
        Me.Panel7.Controls.Add(Me.Label35)
        Me.Panel7.Controls.Add(Me.mA_Signal)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.RawSignal)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(855, 81)
        Me.Panel7.TabIndex = 241
        '
        'ButtonCal_0V
        '
        Me.ButtonCal_0V.BackColor = System.Drawing.Color.Thistle
        Me.ButtonCal_0V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0V.Location = New System.Drawing.Point(317, 1)
        Me.ButtonCal_0V.Name = "ButtonCal_0V"
        Me.ButtonCal_0V.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_0V.TabIndex = 280
        Me.ButtonCal_0V.Text = "0V"
        Me.ButtonCal_0V.UseVisualStyleBackColor = False
        '
        'txtCal_0V
        '
        Me.txtCal_0V.BackColor = System.Drawing.Color.White
        Me.txtCal_0V.Location = New System.Drawing.Point(374, 1)
        Me.txtCal_0V.Name = "txtCal_0V"
        Me.txtCal_0V.ReadOnly = True
        Me.txtCal_0V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_0V.TabIndex = 279
        '
        'ButtonCal_0mA
        '
        Me.ButtonCal_0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal_0mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0mA.Location = New System.Drawing.Point(96, 1)
        Me.ButtonCal_0mA.Name = "ButtonCal_0mA"
        Me.ButtonCal_0mA.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_0mA.TabIndex = 278
        Me.ButtonCal_0mA.Text = "0mA"
        Me.ButtonCal_0mA.UseVisualStyleBackColor = False
        '
        'txtCal_0mA
        '
        Me.txtCal_0mA.BackColor = System.Drawing.Color.White
        Me.txtCal_0mA.Location = New System.Drawing.Point(153, 0)
        Me.txtCal_0mA.Name = "txtCal_0mA"
        Me.txtCal_0mA.ReadOnly = True
        Me.txtCal_0mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_0mA.TabIndex = 277
        '
        'Set_10V_cal
        '
        Me.Set_10V_cal.BackColor = System.Drawing.Color.Thistle
        Me.Set_10V_cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Set_10V_cal.Location = New System.Drawing.Point(244, 0)
        Me.Set_10V_cal.Name = "Set_10V_cal"
        Me.Set_10V_cal.Size = New System.Drawing.Size(68, 22)
        Me.Set_10V_cal.TabIndex = 276
        Me.Set_10V_cal.Text = "Set V"
        Me.Set_10V_cal.UseVisualStyleBackColor = False
        '
        'txtCal50V
        '
        Me.txtCal50V.BackColor = System.Drawing.Color.White
        Me.txtCal50V.Location = New System.Drawing.Point(374, 55)
        Me.txtCal50V.Name = "txtCal50V"
        Me.txtCal50V.ReadOnly = True
        Me.txtCal50V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal50V.TabIndex = 275
        '
        'txtCal_10V
        '
        Me.txtCal_10V.BackColor = System.Drawing.Color.White
        Me.txtCal_10V.Location = New System.Drawing.Point(374, 27)
        Me.txtCal_10V.Name = "txtCal_10V"
        Me.txtCal_10V.ReadOnly = True
        Me.txtCal_10V.Size = New System.Drawing.Size(51, 20)
        Me.txtCal_10V.TabIndex = 274
        '
        'ButtonCal_50V
        '
        Me.ButtonCal_50V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_50V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_50V.Location = New System.Drawing.Point(317, 55)
        Me.ButtonCal_50V.Name = "ButtonCal_50V"
        Me.ButtonCal_50V.Size = New System.Drawing.Size(55, 23)
        Me.ButtonCal_50V.TabIndex = 273
        Me.ButtonCal_50V.Text = "50V"
        Me.ButtonCal_50V.UseVisualStyleBackColor = False
        '
        'ButtonCal_20V
        '
        Me.ButtonCal_20V.BackColor = System.Drawing.Color.Thistle
        Me.ButtonCal_20V.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_20V.Location = New System.Drawing.Point(317, 27)
        Me.ButtonCal_20V.Name = "ButtonCal_20V"
        Me.ButtonCal_20V.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal_20V.TabIndex = 272
        Me.ButtonCal_20V.Text = "20V"
        Me.ButtonCal_20V.UseVisualStyleBackColor = False
        '
        'Set_0_10_mA_cal
        '
        Me.Set_0_10_mA_cal.BackColor = System.Drawing.Color.PeachPuff
        Me.Set_0_10_mA_cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Set_0_10_mA_cal.Location = New System.Drawing.Point(23, 0)
        Me.Set_0_10_mA_cal.Name = "Set_0_10_mA_cal"
        Me.Set_0_10_mA_cal.Size = New System.Drawing.Size(68, 22)
        Me.Set_0_10_mA_cal.TabIndex = 271
        Me.Set_0_10_mA_cal.Text = "Set mA"
        Me.Set_0_10_mA_cal.UseVisualStyleBackColor = False
        '
        'txtCal50mA
        '
        Me.txtCal50mA.BackColor = System.Drawing.Color.White
        Me.txtCal50mA.Location = New System.Drawing.Point(153, 55)
        Me.txtCal50mA.Name = "txtCal50mA"
        Me.txtCal50mA.ReadOnly = True
        Me.txtCal50mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal50mA.TabIndex = 270
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(153, 27)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(51, 20)
        Me.txtCal20mA.TabIndex = 269
        '
        'ButtonCal50mA
        '
        Me.ButtonCal50mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal50mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50mA.Location = New System.Drawing.Point(96, 54)
        Me.ButtonCal50mA.Name = "ButtonCal50mA"
        Me.ButtonCal50mA.Size = New System.Drawing.Size(55, 24)
        Me.ButtonCal50mA.TabIndex = 268
        Me.ButtonCal50mA.Text = "50mA"
        Me.ButtonCal50mA.UseVisualStyleBackColor = False
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(96, 27)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(55, 22)
        Me.ButtonCal20mA.TabIndex = 267
        Me.ButtonCal20mA.Text = "20mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'V_Signal
        '
        Me.V_Signal.BackColor = System.Drawing.Color.White
        Me.V_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V_Signal.ForeColor = System.Drawing.Color.Black
        Me.V_Signal.Location = New System.Drawing.Point(687, 51)
        Me.V_Signal.Name = "V_Signal"
        Me.V_Signal.Size = New System.Drawing.Size(115, 25)
        Me.V_Signal.TabIndex = 264
        Me.V_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label35.Location = New System.Drawing.Point(598, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(83, 21)
        Me.Label35.TabIndex = 266
        Me.Label35.Text = "V signal"
        '
        'mA_Signal
        '
        Me.mA_Signal.BackColor = System.Drawing.Color.White
        Me.mA_Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_Signal.ForeColor = System.Drawing.Color.Black
        Me.mA_Signal.Location = New System.Drawing.Point(687, 22)
        Me.mA_Signal.Name = "mA_Signal"
        Me.mA_Signal.Size = New System.Drawing.Size(115, 25)
        Me.mA_Signal.TabIndex = 263
        Me.mA_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label37.Location = New System.Drawing.Point(598, 25)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(83, 21)
        Me.Label37.TabIndex = 265
        Me.Label37.Text = "mA signal"
        '
        'RawSignal
        '
        Me.RawSignal.BackColor = System.Drawing.Color.White
        Me.RawSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RawSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawSignal.ForeColor = System.Drawing.Color.Black
        Me.RawSignal.Location = New System.Drawing.Point(465, 49)
        Me.RawSignal.Name = "RawSignal"
        Me.RawSignal.Size = New System.Drawing.Size(115, 25)
        Me.RawSignal.TabIndex = 262
        Me.RawSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label38.Location = New System.Drawing.Point(450, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(83, 21)
        Me.Label38.TabIndex = 261
        Me.Label38.Text = "Raw signal"
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(913, 40)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(74, 41)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "MASTER RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(1012, 29)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(74, 25)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(1012, 56)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(74, 26)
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
        'RelaySelect
        '
        Me.RelaySelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RelaySelect.Controls.Add(Me.Label90)
        Me.RelaySelect.Controls.Add(Me.Relay_title)
        Me.RelaySelect.Controls.Add(Me.RelaySource)
        Me.RelaySelect.Controls.Add(Me.Label20)
        Me.RelaySelect.Controls.Add(Me.PanelPulseDuration)
        Me.RelaySelect.Controls.Add(Me.Panelrelay)
        Me.RelaySelect.Location = New System.Drawing.Point(4, 25)
        Me.RelaySelect.Name = "RelaySelect"
        Me.RelaySelect.Size = New System.Drawing.Size(854, 458)
        Me.RelaySelect.TabIndex = 4
        Me.RelaySelect.Text = "Relay Options"
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(49, 10)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(103, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
