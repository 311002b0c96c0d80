Partial Class VALNOTRA2000
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA2000))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.UserGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.sytem = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.cbo_No_Wire = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbo_Baud_Rate = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ud_Device_Number = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Tag = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CH1_IP = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cboBurnout1 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.UDTimeConstant1 = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboFilter1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.PanelProcessIn1 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtUnits1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Segments = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.UdSignalInHigh1 = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.UdSignalInLow1 = New System.Windows.Forms.NumericUpDown()
        Me.cboProcessLinearisation1 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboCurrentIn1 = New System.Windows.Forms.ComboBox()
        Me.cboVoltsIn1 = New System.Windows.Forms.ComboBox()
        Me.cboInputType1 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.panelTempIn1 = New System.Windows.Forms.Panel()
        Me.cboInputUnits = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboRtdIn1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboTcSelect1 = New System.Windows.Forms.ComboBox()
        Me.CH2_Ip = New System.Windows.Forms.TabPage()
        Me.Ch1_Out = New System.Windows.Forms.TabPage()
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
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.TagNumber = New System.Windows.Forms.TextBox()
        Me.lblProcessOutUnits = New System.Windows.Forms.Label()
        Me.ProcessOutHighCal = New System.Windows.Forms.Button()
        Me.ProcessOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.ProcessOutLowCal = New System.Windows.Forms.Button()
        Me.Ch2_Out = New System.Windows.Forms.TabPage()
        Me.PanelPulse = New System.Windows.Forms.Panel()
        Me.PanelPulseAction = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.BatchReset = New System.Windows.Forms.NumericUpDown()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.PulseDuration = New System.Windows.Forms.NumericUpDown()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.PanelTripAction = New System.Windows.Forms.Panel()
        Me.lblRelayUnits2 = New System.Windows.Forms.Label()
        Me.RelayHyst = New System.Windows.Forms.NumericUpDown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lblRelayUnits1 = New System.Windows.Forms.Label()
        Me.RelayAction = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.RelaySource = New System.Windows.Forms.ComboBox()
        Me.RelaySetpoint = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Warning = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rate_A = New System.Windows.Forms.Label()
        Me.total_A = New System.Windows.Forms.Label()
        Me.ranelReset = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OutSignal = New System.Windows.Forms.Label()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Frequency_B = New System.Windows.Forms.Label()
        Me.rate_B = New System.Windows.Forms.Label()
        Me.total_B = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.RateFunction_Data = New System.Windows.Forms.Label()
        Me.TotalFunction_Data = New System.Windows.Forms.Label()
        Me.TotalFunctionData = New System.Windows.Forms.Label()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.sytem.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.Ud_Device_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.CH1_IP.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.UDTimeConstant1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProcessIn1.SuspendLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UdSignalInHigh1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UdSignalInLow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTempIn1.SuspendLayout()
        Me.Ch1_Out.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.ProcessOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProcessOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ch2_Out.SuspendLayout()
        Me.PanelPulse.SuspendLayout()
        Me.PanelPulseAction.SuspendLayout()
        CType(Me.BatchReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PulseDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTripAction.SuspendLayout()
        CType(Me.RelayHyst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RelaySetpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Warning.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.ToolStripWarning, Me.Help, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(883, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = CType(resources.GetObject("ToolStripButtonWrite.Image"), System.Drawing.Image)
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripButtonWrite.Text = "Write Device"
        Me.ToolStripButtonWrite.ToolTipText = "Download the editor configuration to device."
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
        Me.ToolStripButtonRead.Image = CType(resources.GetObject("ToolStripButtonRead.Image"), System.Drawing.Image)
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripButtonRead.Text = "Read Device"
        Me.ToolStripButtonRead.ToolTipText = "Upload device configuration into editor."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = CType(resources.GetObject("ToolStripButtonFileSave.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripButtonFileSave.Text = "Save"
        Me.ToolStripButtonFileSave.ToolTipText = "Save the present configuration to file"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = CType(resources.GetObject("ToolStripButtonFileLoad.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButtonFileLoad.Text = "Open"
        Me.ToolStripButtonFileLoad.ToolTipText = "Load configuration from file."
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
        Me.READPROCESS.Image = CType(resources.GetObject("READPROCESS.Image"), System.Drawing.Image)
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(86, 22)
        Me.READPROCESS.Text = "Read Data"
        Me.READPROCESS.ToolTipText = "Read process data from device. "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.Image = CType(resources.GetObject("ToolStripButton1WorkingSave.Image"), System.Drawing.Image)
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripButton1WorkingSave.Text = "Memory"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save the present configuration to memory"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.Image = CType(resources.GetObject("ToolStripButton1WorkingLoad.Image"), System.Drawing.Image)
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(111, 22)
        Me.ToolStripButton1WorkingLoad.Text = "Recall Memory"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load configuration from memory"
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
        Me.ToolStripButtonScan.Image = CType(resources.GetObject("ToolStripButtonScan.Image"), System.Drawing.Image)
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButtonScan.Text = "Record"
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Read process data every 5 seconds."
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripWarning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.Visible = False
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserGuideToolStripMenuItem, Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = CType(resources.GetObject("Help.Image"), System.Drawing.Image)
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help"
        '
        'UserGuideToolStripMenuItem
        '
        Me.UserGuideToolStripMenuItem.Name = "UserGuideToolStripMenuItem"
        Me.UserGuideToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.UserGuideToolStripMenuItem.Text = "Product User Guide"
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.sytem)
        Me.TabControl1.Controls.Add(Me.CH1_IP)
        Me.TabControl1.Controls.Add(Me.CH2_Ip)
        Me.TabControl1.Controls.Add(Me.Ch1_Out)
        Me.TabControl1.Controls.Add(Me.Ch2_Out)
        Me.TabControl1.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 39)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(522, 472)
        Me.TabControl1.TabIndex = 199
        '
        'sytem
        '
        Me.sytem.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.sytem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sytem.Controls.Add(Me.Panel3)
        Me.sytem.Controls.Add(Me.Panel17)
        Me.sytem.Controls.Add(Me.Panel1)
        Me.sytem.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sytem.Location = New System.Drawing.Point(4, 27)
        Me.sytem.Name = "sytem"
        Me.sytem.Padding = New System.Windows.Forms.Padding(3)
        Me.sytem.Size = New System.Drawing.Size(514, 441)
        Me.sytem.TabIndex = 0
        Me.sytem.Text = "System"
        Me.sytem.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(6, 275)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(397, 158)
        Me.Panel3.TabIndex = 270
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(224, 91)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 27)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(148, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "User Set Information"
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.cbo_No_Wire)
        Me.Panel17.Controls.Add(Me.Label7)
        Me.Panel17.Controls.Add(Me.cbo_Baud_Rate)
        Me.Panel17.Controls.Add(Me.Label3)
        Me.Panel17.Controls.Add(Me.Ud_Device_Number)
        Me.Panel17.Controls.Add(Me.Label2)
        Me.Panel17.Controls.Add(Me.Label1)
        Me.Panel17.Location = New System.Drawing.Point(6, 6)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(397, 62)
        Me.Panel17.TabIndex = 269
        '
        'cbo_No_Wire
        '
        Me.cbo_No_Wire.FormattingEnabled = True
        Me.cbo_No_Wire.Items.AddRange(New Object() {"4", "2"})
        Me.cbo_No_Wire.Location = New System.Drawing.Point(327, 23)
        Me.cbo_No_Wire.Name = "cbo_No_Wire"
        Me.cbo_No_Wire.Size = New System.Drawing.Size(56, 24)
        Me.cbo_No_Wire.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(281, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Wires"
        '
        'cbo_Baud_Rate
        '
        Me.cbo_Baud_Rate.FormattingEnabled = True
        Me.cbo_Baud_Rate.Items.AddRange(New Object() {"19200", "9600", "1200"})
        Me.cbo_Baud_Rate.Location = New System.Drawing.Point(169, 22)
        Me.cbo_Baud_Rate.Name = "cbo_Baud_Rate"
        Me.cbo_Baud_Rate.Size = New System.Drawing.Size(106, 24)
        Me.cbo_Baud_Rate.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(127, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Baud "
        '
        'Ud_Device_Number
        '
        Me.Ud_Device_Number.Location = New System.Drawing.Point(66, 22)
        Me.Ud_Device_Number.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Ud_Device_Number.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Ud_Device_Number.Name = "Ud_Device_Number"
        Me.Ud_Device_Number.Size = New System.Drawing.Size(57, 23)
        Me.Ud_Device_Number.TabIndex = 6
        Me.Ud_Device_Number.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Device"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Communication Settings"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txt_Tag)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(397, 195)
        Me.Panel1.TabIndex = 197
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "Descriptor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 16)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "Date"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 186
        Me.Label10.Text = "Message"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 16)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "Tag No"
        '
        'txt_Tag
        '
        Me.txt_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Tag.Location = New System.Drawing.Point(66, 24)
        Me.txt_Tag.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_Tag.Name = "txt_Tag"
        Me.txt_Tag.Size = New System.Drawing.Size(317, 22)
        Me.txt_Tag.TabIndex = 160
        Me.txt_Tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(148, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "User Set Information"
        '
        'CH1_IP
        '
        Me.CH1_IP.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CH1_IP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_IP.Controls.Add(Me.Panel2)
        Me.CH1_IP.Controls.Add(Me.PanelProcessIn1)
        Me.CH1_IP.Controls.Add(Me.cboInputType1)
        Me.CH1_IP.Controls.Add(Me.Label16)
        Me.CH1_IP.Controls.Add(Me.DataGridChannel1)
        Me.CH1_IP.Controls.Add(Me.panelTempIn1)
        Me.CH1_IP.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH1_IP.Location = New System.Drawing.Point(4, 27)
        Me.CH1_IP.Name = "CH1_IP"
        Me.CH1_IP.Padding = New System.Windows.Forms.Padding(3)
        Me.CH1_IP.Size = New System.Drawing.Size(514, 441)
        Me.CH1_IP.TabIndex = 1
        Me.CH1_IP.Text = "Ch1 Input"
        Me.CH1_IP.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.cboBurnout1)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.UDTimeConstant1)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.cboFilter1)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Location = New System.Drawing.Point(6, 274)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(259, 150)
        Me.Panel2.TabIndex = 215
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 110)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 16)
        Me.Label35.TabIndex = 253
        Me.Label35.Text = "Label"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(131, 107)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 23)
        Me.TextBox1.TabIndex = 252
        '
        'cboBurnout1
        '
        Me.cboBurnout1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBurnout1.FormattingEnabled = True
        Me.cboBurnout1.Items.AddRange(New Object() {"High", "Low"})
        Me.cboBurnout1.Location = New System.Drawing.Point(131, 73)
        Me.cboBurnout1.Name = "cboBurnout1"
        Me.cboBurnout1.Size = New System.Drawing.Size(115, 26)
        Me.cboBurnout1.TabIndex = 241
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 16)
        Me.Label33.TabIndex = 240
        Me.Label33.Text = "Burn Out"
        '
        'UDTimeConstant1
        '
        Me.UDTimeConstant1.DecimalPlaces = 1
        Me.UDTimeConstant1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.UDTimeConstant1.Location = New System.Drawing.Point(174, 39)
        Me.UDTimeConstant1.Maximum = New Decimal(New Integer() {999, 0, 0, 65536})
        Me.UDTimeConstant1.Minimum = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.UDTimeConstant1.Name = "UDTimeConstant1"
        Me.UDTimeConstant1.Size = New System.Drawing.Size(72, 23)
        Me.UDTimeConstant1.TabIndex = 239
        Me.UDTimeConstant1.Value = New Decimal(New Integer() {3, 0, 0, 65536})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 41)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(117, 16)
        Me.Label29.TabIndex = 215
        Me.Label29.Text = "Time Constant"
        '
        'cboFilter1
        '
        Me.cboFilter1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilter1.FormattingEnabled = True
        Me.cboFilter1.Items.AddRange(New Object() {"Off", "Adaptive", "Other"})
        Me.cboFilter1.Location = New System.Drawing.Point(131, 5)
        Me.cboFilter1.Name = "cboFilter1"
        Me.cboFilter1.Size = New System.Drawing.Size(115, 26)
        Me.cboFilter1.TabIndex = 214
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(43, 16)
        Me.Label30.TabIndex = 213
        Me.Label30.Text = "Filter"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {" K", " J", " T", " R", " S", " E", " L", " N", " B"})
        Me.ComboBox3.Location = New System.Drawing.Point(131, 5)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(115, 26)
        Me.ComboBox3.TabIndex = 210
        '
        'PanelProcessIn1
        '
        Me.PanelProcessIn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelProcessIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProcessIn1.Controls.Add(Me.Label34)
        Me.PanelProcessIn1.Controls.Add(Me.txtUnits1)
        Me.PanelProcessIn1.Controls.Add(Me.Label28)
        Me.PanelProcessIn1.Controls.Add(Me.Segments)
        Me.PanelProcessIn1.Controls.Add(Me.Label27)
        Me.PanelProcessIn1.Controls.Add(Me.UdSignalInHigh1)
        Me.PanelProcessIn1.Controls.Add(Me.Label26)
        Me.PanelProcessIn1.Controls.Add(Me.UdSignalInLow1)
        Me.PanelProcessIn1.Controls.Add(Me.cboProcessLinearisation1)
        Me.PanelProcessIn1.Controls.Add(Me.Label23)
        Me.PanelProcessIn1.Controls.Add(Me.Label20)
        Me.PanelProcessIn1.Controls.Add(Me.cboCurrentIn1)
        Me.PanelProcessIn1.Controls.Add(Me.cboVoltsIn1)
        Me.PanelProcessIn1.Location = New System.Drawing.Point(6, 73)
        Me.PanelProcessIn1.Name = "PanelProcessIn1"
        Me.PanelProcessIn1.Size = New System.Drawing.Size(259, 195)
        Me.PanelProcessIn1.TabIndex = 214
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 164)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 16)
        Me.Label34.TabIndex = 252
        Me.Label34.Text = "Units"
        '
        'txtUnits1
        '
        Me.txtUnits1.Location = New System.Drawing.Point(132, 161)
        Me.txtUnits1.Name = "txtUnits1"
        Me.txtUnits1.Size = New System.Drawing.Size(114, 23)
        Me.txtUnits1.TabIndex = 251
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 129)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 16)
        Me.Label28.TabIndex = 250
        Me.Label28.Text = "Segments"
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(197, 127)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(49, 23)
        Me.Segments.TabIndex = 249
        Me.Segments.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 16)
        Me.Label27.TabIndex = 241
        Me.Label27.Text = "Signal In High"
        '
        'UdSignalInHigh1
        '
        Me.UdSignalInHigh1.DecimalPlaces = 3
        Me.UdSignalInHigh1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.UdSignalInHigh1.Location = New System.Drawing.Point(146, 99)
        Me.UdSignalInHigh1.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.UdSignalInHigh1.Minimum = New Decimal(New Integer() {25, 0, 0, -2147483648})
        Me.UdSignalInHigh1.Name = "UdSignalInHigh1"
        Me.UdSignalInHigh1.Size = New System.Drawing.Size(100, 23)
        Me.UdSignalInHigh1.TabIndex = 240
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 16)
        Me.Label26.TabIndex = 239
        Me.Label26.Text = "Signal In Low"
        '
        'UdSignalInLow1
        '
        Me.UdSignalInLow1.DecimalPlaces = 3
        Me.UdSignalInLow1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.UdSignalInLow1.Location = New System.Drawing.Point(146, 70)
        Me.UdSignalInLow1.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.UdSignalInLow1.Minimum = New Decimal(New Integer() {25, 0, 0, -2147483648})
        Me.UdSignalInLow1.Name = "UdSignalInLow1"
        Me.UdSignalInLow1.Size = New System.Drawing.Size(100, 23)
        Me.UdSignalInLow1.TabIndex = 238
        '
        'cboProcessLinearisation1
        '
        Me.cboProcessLinearisation1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProcessLinearisation1.FormattingEnabled = True
        Me.cboProcessLinearisation1.Items.AddRange(New Object() {"Linear", "Square Root", "Power 3/2", "Power 5/2", "Custom"})
        Me.cboProcessLinearisation1.Location = New System.Drawing.Point(104, 38)
        Me.cboProcessLinearisation1.Name = "cboProcessLinearisation1"
        Me.cboProcessLinearisation1.Size = New System.Drawing.Size(142, 26)
        Me.cboProcessLinearisation1.TabIndex = 216
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(97, 16)
        Me.Label23.TabIndex = 215
        Me.Label23.Text = "Linearisation"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 16)
        Me.Label20.TabIndex = 214
        Me.Label20.Text = "Range"
        '
        'cboCurrentIn1
        '
        Me.cboCurrentIn1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentIn1.FormattingEnabled = True
        Me.cboCurrentIn1.Items.AddRange(New Object() {"(4 to 20) mA", "(-20 to 20) mA", "(-10 to 10) mA"})
        Me.cboCurrentIn1.Location = New System.Drawing.Point(132, 6)
        Me.cboCurrentIn1.Name = "cboCurrentIn1"
        Me.cboCurrentIn1.Size = New System.Drawing.Size(114, 26)
        Me.cboCurrentIn1.TabIndex = 211
        '
        'cboVoltsIn1
        '
        Me.cboVoltsIn1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVoltsIn1.FormattingEnabled = True
        Me.cboVoltsIn1.Items.AddRange(New Object() {"(-100 to 100) mV", "(-10 to 10) V", "(-1 to 1) V", "(-5 to 5) V", "(1 to 5) V"})
        Me.cboVoltsIn1.Location = New System.Drawing.Point(132, 6)
        Me.cboVoltsIn1.Name = "cboVoltsIn1"
        Me.cboVoltsIn1.Size = New System.Drawing.Size(114, 26)
        Me.cboVoltsIn1.TabIndex = 212
        '
        'cboInputType1
        '
        Me.cboInputType1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInputType1.FormattingEnabled = True
        Me.cboInputType1.Items.AddRange(New Object() {"RTD", "TC", "I", "V"})
        Me.cboInputType1.Location = New System.Drawing.Point(169, 12)
        Me.cboInputType1.Name = "cboInputType1"
        Me.cboInputType1.Size = New System.Drawing.Size(83, 26)
        Me.cboInputType1.TabIndex = 209
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 16)
        Me.Label16.TabIndex = 208
        Me.Label16.Text = "Input Type"
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridChannel1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridChannel1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridChannel1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridChannel1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridChannel1.Location = New System.Drawing.Point(271, 7)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridChannel1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridChannel1.Size = New System.Drawing.Size(235, 426)
        Me.DataGridChannel1.TabIndex = 207
        '
        'panelTempIn1
        '
        Me.panelTempIn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.panelTempIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelTempIn1.Controls.Add(Me.cboInputUnits)
        Me.panelTempIn1.Controls.Add(Me.Label19)
        Me.panelTempIn1.Controls.Add(Me.cboRtdIn1)
        Me.panelTempIn1.Controls.Add(Me.Label18)
        Me.panelTempIn1.Controls.Add(Me.cboTcSelect1)
        Me.panelTempIn1.Location = New System.Drawing.Point(6, 44)
        Me.panelTempIn1.Name = "panelTempIn1"
        Me.panelTempIn1.Size = New System.Drawing.Size(259, 81)
        Me.panelTempIn1.TabIndex = 200
        '
        'cboInputUnits
        '
        Me.cboInputUnits.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInputUnits.FormattingEnabled = True
        Me.cboInputUnits.Items.AddRange(New Object() {" °C", " °F", " °K"})
        Me.cboInputUnits.Location = New System.Drawing.Point(164, 37)
        Me.cboInputUnits.Name = "cboInputUnits"
        Me.cboInputUnits.Size = New System.Drawing.Size(82, 26)
        Me.cboInputUnits.TabIndex = 216
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 16)
        Me.Label19.TabIndex = 215
        Me.Label19.Text = "Units"
        '
        'cboRtdIn1
        '
        Me.cboRtdIn1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRtdIn1.FormattingEnabled = True
        Me.cboRtdIn1.Items.AddRange(New Object() {"Pt100 ", "Ni120", "Pt100 Jisc"})
        Me.cboRtdIn1.Location = New System.Drawing.Point(131, 5)
        Me.cboRtdIn1.Name = "cboRtdIn1"
        Me.cboRtdIn1.Size = New System.Drawing.Size(115, 26)
        Me.cboRtdIn1.TabIndex = 214
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 16)
        Me.Label18.TabIndex = 213
        Me.Label18.Text = "Linearisation"
        '
        'cboTcSelect1
        '
        Me.cboTcSelect1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTcSelect1.FormattingEnabled = True
        Me.cboTcSelect1.Items.AddRange(New Object() {" K", " J", " T", " R", " S", " E", " L", " N", " B"})
        Me.cboTcSelect1.Location = New System.Drawing.Point(131, 5)
        Me.cboTcSelect1.Name = "cboTcSelect1"
        Me.cboTcSelect1.Size = New System.Drawing.Size(115, 26)
        Me.cboTcSelect1.TabIndex = 210
        '
        'CH2_Ip
        '
        Me.CH2_Ip.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CH2_Ip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH2_Ip.Location = New System.Drawing.Point(4, 27)
        Me.CH2_Ip.Name = "CH2_Ip"
        Me.CH2_Ip.Padding = New System.Windows.Forms.Padding(3)
        Me.CH2_Ip.Size = New System.Drawing.Size(514, 441)
        Me.CH2_Ip.TabIndex = 2
        Me.CH2_Ip.Text = "Ch2 Input"
        Me.CH2_Ip.UseVisualStyleBackColor = True
        '
        'Ch1_Out
        '
        Me.Ch1_Out.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Ch1_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ch1_Out.Controls.Add(Me.Panel7)
        Me.Ch1_Out.Controls.Add(Me.Panel6)
        Me.Ch1_Out.Location = New System.Drawing.Point(4, 27)
        Me.Ch1_Out.Name = "Ch1_Out"
        Me.Ch1_Out.Padding = New System.Windows.Forms.Padding(3)
        Me.Ch1_Out.Size = New System.Drawing.Size(514, 441)
        Me.Ch1_Out.TabIndex = 3
        Me.Ch1_Out.Text = "Ch1 Output"
        Me.Ch1_Out.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label44)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.SignalOutLow)
        Me.Panel7.Controls.Add(Me.BipolarVoltsOut)
        Me.Panel7.Controls.Add(Me.SignalOutHigh)
        Me.Panel7.Controls.Add(Me.VoltsOut)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.mAOut)
        Me.Panel7.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(15, 287)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(378, 145)
        Me.Panel7.TabIndex = 199
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(19, 37)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 16)
        Me.Label44.TabIndex = 233
        Me.Label44.Text = "Type"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(19, 104)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 16)
        Me.Label31.TabIndex = 232
        Me.Label31.Text = "High"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "OUTPUT SIGNAL"
        '
        'SignalOutLow
        '
        Me.SignalOutLow.DecimalPlaces = 3
        Me.SignalOutLow.Location = New System.Drawing.Point(194, 71)
        Me.SignalOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutLow.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutLow.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutLow.Name = "SignalOutLow"
        Me.SignalOutLow.Size = New System.Drawing.Size(113, 23)
        Me.SignalOutLow.TabIndex = 225
        Me.SignalOutLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BipolarVoltsOut
        '
        Me.BipolarVoltsOut.AutoSize = True
        Me.BipolarVoltsOut.Location = New System.Drawing.Point(262, 35)
        Me.BipolarVoltsOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BipolarVoltsOut.Name = "BipolarVoltsOut"
        Me.BipolarVoltsOut.Size = New System.Drawing.Size(46, 20)
        Me.BipolarVoltsOut.TabIndex = 2
        Me.BipolarVoltsOut.TabStop = True
        Me.BipolarVoltsOut.Text = "±V"
        Me.BipolarVoltsOut.UseVisualStyleBackColor = True
        '
        'SignalOutHigh
        '
        Me.SignalOutHigh.DecimalPlaces = 3
        Me.SignalOutHigh.Location = New System.Drawing.Point(195, 102)
        Me.SignalOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SignalOutHigh.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SignalOutHigh.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.SignalOutHigh.Name = "SignalOutHigh"
        Me.SignalOutHigh.Size = New System.Drawing.Size(113, 23)
        Me.SignalOutHigh.TabIndex = 226
        Me.SignalOutHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VoltsOut
        '
        Me.VoltsOut.AutoSize = True
        Me.VoltsOut.Location = New System.Drawing.Point(195, 35)
        Me.VoltsOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VoltsOut.Name = "VoltsOut"
        Me.VoltsOut.Size = New System.Drawing.Size(36, 20)
        Me.VoltsOut.TabIndex = 1
        Me.VoltsOut.TabStop = True
        Me.VoltsOut.Text = "V"
        Me.VoltsOut.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(19, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 16)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "Low"
        '
        'mAOut
        '
        Me.mAOut.AutoSize = True
        Me.mAOut.Location = New System.Drawing.Point(121, 35)
        Me.mAOut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.mAOut.Name = "mAOut"
        Me.mAOut.Size = New System.Drawing.Size(48, 20)
        Me.mAOut.TabIndex = 0
        Me.mAOut.TabStop = True
        Me.mAOut.Text = "mA"
        Me.mAOut.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.OutputSource)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.ProcessOutLow)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.labelLiveCal)
        Me.Panel6.Controls.Add(Me.TagNumber)
        Me.Panel6.Controls.Add(Me.lblProcessOutUnits)
        Me.Panel6.Controls.Add(Me.ProcessOutHighCal)
        Me.Panel6.Controls.Add(Me.ProcessOutHigh)
        Me.Panel6.Controls.Add(Me.ProcessOutLowCal)
        Me.Panel6.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(15, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(378, 269)
        Me.Panel6.TabIndex = 198
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(19, 36)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(118, 16)
        Me.Label43.TabIndex = 253
        Me.Label43.Text = "Output Source"
        '
        'OutputSource
        '
        Me.OutputSource.FormattingEnabled = True
        Me.OutputSource.Items.AddRange(New Object() {"Rate A", "Rate B", "Rate Function", "Total A", "Total B", "Total function"})
        Me.OutputSource.Location = New System.Drawing.Point(152, 30)
        Me.OutputSource.Name = "OutputSource"
        Me.OutputSource.Size = New System.Drawing.Size(156, 24)
        Me.OutputSource.TabIndex = 248
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 16)
        Me.Label15.TabIndex = 247
        Me.Label15.Text = "Low Range"
        '
        'ProcessOutLow
        '
        Me.ProcessOutLow.DecimalPlaces = 3
        Me.ProcessOutLow.Location = New System.Drawing.Point(136, 79)
        Me.ProcessOutLow.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.ProcessOutLow.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.ProcessOutLow.Name = "ProcessOutLow"
        Me.ProcessOutLow.Size = New System.Drawing.Size(156, 23)
        Me.ProcessOutLow.TabIndex = 237
        Me.ProcessOutLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(153, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "PROCESS OUTPUT"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 20)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "Tag"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(16, 120)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(91, 16)
        Me.Label41.TabIndex = 234
        Me.Label41.Text = "High Range"
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(16, 170)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(107, 20)
        Me.labelLiveCal.TabIndex = 246
        Me.labelLiveCal.Text = "Active Trim"
        '
        'TagNumber
        '
        Me.TagNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagNumber.Location = New System.Drawing.Point(110, 231)
        Me.TagNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TagNumber.Name = "TagNumber"
        Me.TagNumber.Size = New System.Drawing.Size(198, 20)
        Me.TagNumber.TabIndex = 159
        Me.TagNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProcessOutUnits
        '
        Me.lblProcessOutUnits.AutoSize = True
        Me.lblProcessOutUnits.BackColor = System.Drawing.Color.Black
        Me.lblProcessOutUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProcessOutUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessOutUnits.ForeColor = System.Drawing.Color.Cyan
        Me.lblProcessOutUnits.Location = New System.Drawing.Point(298, 103)
        Me.lblProcessOutUnits.Name = "lblProcessOutUnits"
        Me.lblProcessOutUnits.Size = New System.Drawing.Size(17, 15)
        Me.lblProcessOutUnits.TabIndex = 236
        Me.lblProcessOutUnits.Text = "()"
        Me.lblProcessOutUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessOutHighCal
        '
        Me.ProcessOutHighCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProcessOutHighCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProcessOutHighCal.Location = New System.Drawing.Point(219, 197)
        Me.ProcessOutHighCal.Name = "ProcessOutHighCal"
        Me.ProcessOutHighCal.Size = New System.Drawing.Size(88, 23)
        Me.ProcessOutHighCal.TabIndex = 245
        Me.ProcessOutHighCal.Text = "High"
        Me.ProcessOutHighCal.UseVisualStyleBackColor = False
        '
        'ProcessOutHigh
        '
        Me.ProcessOutHigh.DecimalPlaces = 3
        Me.ProcessOutHigh.Location = New System.Drawing.Point(137, 113)
        Me.ProcessOutHigh.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.ProcessOutHigh.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.ProcessOutHigh.Name = "ProcessOutHigh"
        Me.ProcessOutHigh.Size = New System.Drawing.Size(155, 23)
        Me.ProcessOutHigh.TabIndex = 238
        Me.ProcessOutHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProcessOutLowCal
        '
        Me.ProcessOutLowCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProcessOutLowCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProcessOutLowCal.Location = New System.Drawing.Point(219, 170)
        Me.ProcessOutLowCal.Name = "ProcessOutLowCal"
        Me.ProcessOutLowCal.Size = New System.Drawing.Size(88, 23)
        Me.ProcessOutLowCal.TabIndex = 244
        Me.ProcessOutLowCal.Text = "Low"
        Me.ProcessOutLowCal.UseVisualStyleBackColor = False
        '
        'Ch2_Out
        '
        Me.Ch2_Out.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Ch2_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ch2_Out.Controls.Add(Me.PanelPulse)
        Me.Ch2_Out.Location = New System.Drawing.Point(4, 27)
        Me.Ch2_Out.Name = "Ch2_Out"
        Me.Ch2_Out.Padding = New System.Windows.Forms.Padding(3)
        Me.Ch2_Out.Size = New System.Drawing.Size(514, 441)
        Me.Ch2_Out.TabIndex = 4
        Me.Ch2_Out.Text = "Ch2 Output"
        Me.Ch2_Out.UseVisualStyleBackColor = True
        '
        'PanelPulse
        '
        Me.PanelPulse.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelPulse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPulse.Controls.Add(Me.PanelPulseAction)
        Me.PanelPulse.Controls.Add(Me.PanelTripAction)
        Me.PanelPulse.Controls.Add(Me.lblRelayUnits1)
        Me.PanelPulse.Controls.Add(Me.RelayAction)
        Me.PanelPulse.Controls.Add(Me.Label75)
        Me.PanelPulse.Controls.Add(Me.Label74)
        Me.PanelPulse.Controls.Add(Me.Label73)
        Me.PanelPulse.Controls.Add(Me.RelaySource)
        Me.PanelPulse.Controls.Add(Me.RelaySetpoint)
        Me.PanelPulse.Controls.Add(Me.Label39)
        Me.PanelPulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPulse.Location = New System.Drawing.Point(16, 13)
        Me.PanelPulse.Name = "PanelPulse"
        Me.PanelPulse.Size = New System.Drawing.Size(378, 411)
        Me.PanelPulse.TabIndex = 199
        '
        'PanelPulseAction
        '
        Me.PanelPulseAction.Controls.Add(Me.Label72)
        Me.PanelPulseAction.Controls.Add(Me.BatchReset)
        Me.PanelPulseAction.Controls.Add(Me.Label71)
        Me.PanelPulseAction.Controls.Add(Me.PulseDuration)
        Me.PanelPulseAction.Controls.Add(Me.Label70)
        Me.PanelPulseAction.Location = New System.Drawing.Point(3, 238)
        Me.PanelPulseAction.Name = "PanelPulseAction"
        Me.PanelPulseAction.Size = New System.Drawing.Size(359, 164)
        Me.PanelPulseAction.TabIndex = 289
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(10, 2)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(232, 20)
        Me.Label72.TabIndex = 270
        Me.Label72.Text = "PULSE OUTPUT"
        '
        'BatchReset
        '
        Me.BatchReset.Location = New System.Drawing.Point(193, 67)
        Me.BatchReset.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.BatchReset.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BatchReset.Name = "BatchReset"
        Me.BatchReset.Size = New System.Drawing.Size(153, 22)
        Me.BatchReset.TabIndex = 269
        Me.BatchReset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BatchReset.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(17, 69)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(164, 16)
        Me.Label71.TabIndex = 268
        Me.Label71.Text = "Batch Counter Reset@"
        '
        'PulseDuration
        '
        Me.PulseDuration.Location = New System.Drawing.Point(237, 25)
        Me.PulseDuration.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.PulseDuration.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.PulseDuration.Name = "PulseDuration"
        Me.PulseDuration.Size = New System.Drawing.Size(109, 22)
        Me.PulseDuration.TabIndex = 267
        Me.PulseDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PulseDuration.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(17, 27)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(145, 16)
        Me.Label70.TabIndex = 266
        Me.Label70.Text = "Pulse Duration (mS)"
        '
        'PanelTripAction
        '
        Me.PanelTripAction.Controls.Add(Me.lblRelayUnits2)
        Me.PanelTripAction.Controls.Add(Me.RelayHyst)
        Me.PanelTripAction.Controls.Add(Me.Label67)
        Me.PanelTripAction.Location = New System.Drawing.Point(3, 193)
        Me.PanelTripAction.Name = "PanelTripAction"
        Me.PanelTripAction.Size = New System.Drawing.Size(359, 39)
        Me.PanelTripAction.TabIndex = 288
        '
        'lblRelayUnits2
        '
        Me.lblRelayUnits2.AutoSize = True
        Me.lblRelayUnits2.BackColor = System.Drawing.Color.Black
        Me.lblRelayUnits2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayUnits2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayUnits2.ForeColor = System.Drawing.Color.Cyan
        Me.lblRelayUnits2.Location = New System.Drawing.Point(132, 8)
        Me.lblRelayUnits2.Name = "lblRelayUnits2"
        Me.lblRelayUnits2.Size = New System.Drawing.Size(17, 15)
        Me.lblRelayUnits2.TabIndex = 288
        Me.lblRelayUnits2.Text = "()"
        Me.lblRelayUnits2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelayHyst
        '
        Me.RelayHyst.DecimalPlaces = 3
        Me.RelayHyst.Location = New System.Drawing.Point(196, 6)
        Me.RelayHyst.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.RelayHyst.Name = "RelayHyst"
        Me.RelayHyst.Size = New System.Drawing.Size(153, 22)
        Me.RelayHyst.TabIndex = 266
        Me.RelayHyst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(17, 8)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(109, 16)
        Me.Label67.TabIndex = 265
        Me.Label67.Text = "Relay Hysterisis"
        '
        'lblRelayUnits1
        '
        Me.lblRelayUnits1.AutoSize = True
        Me.lblRelayUnits1.BackColor = System.Drawing.Color.Black
        Me.lblRelayUnits1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayUnits1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayUnits1.ForeColor = System.Drawing.Color.Cyan
        Me.lblRelayUnits1.Location = New System.Drawing.Point(107, 74)
        Me.lblRelayUnits1.Name = "lblRelayUnits1"
        Me.lblRelayUnits1.Size = New System.Drawing.Size(17, 15)
        Me.lblRelayUnits1.TabIndex = 287
        Me.lblRelayUnits1.Text = "()"
        Me.lblRelayUnits1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelayAction
        '
        Me.RelayAction.FormattingEnabled = True
        Me.RelayAction.Items.AddRange(New Object() {"Pulse Output", "Relay Output", "Latch Output"})
        Me.RelayAction.Location = New System.Drawing.Point(136, 154)
        Me.RelayAction.Name = "RelayAction"
        Me.RelayAction.Size = New System.Drawing.Size(216, 24)
        Me.RelayAction.TabIndex = 286
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(20, 157)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(96, 16)
        Me.Label75.TabIndex = 264
        Me.Label75.Text = "Relay Action"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(20, 74)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(65, 16)
        Me.Label74.TabIndex = 263
        Me.Label74.Text = "Setpoint"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(20, 39)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(105, 16)
        Me.Label73.TabIndex = 262
        Me.Label73.Text = "Signal Source"
        '
        'RelaySource
        '
        Me.RelaySource.FormattingEnabled = True
        Me.RelaySource.Items.AddRange(New Object() {"Rate A", "Rate B", "Rate Function", "Total A", "Total B", "Total function"})
        Me.RelaySource.Location = New System.Drawing.Point(196, 36)
        Me.RelaySource.Name = "RelaySource"
        Me.RelaySource.Size = New System.Drawing.Size(156, 24)
        Me.RelaySource.TabIndex = 261
        '
        'RelaySetpoint
        '
        Me.RelaySetpoint.DecimalPlaces = 3
        Me.RelaySetpoint.Location = New System.Drawing.Point(40, 105)
        Me.RelaySetpoint.Maximum = New Decimal(New Integer() {276447232, 23283, 0, 0})
        Me.RelaySetpoint.Minimum = New Decimal(New Integer() {276447232, 23283, 0, -2147483648})
        Me.RelaySetpoint.Name = "RelaySetpoint"
        Me.RelaySetpoint.Size = New System.Drawing.Size(312, 22)
        Me.RelaySetpoint.TabIndex = 260
        Me.RelaySetpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(13, 10)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(232, 20)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "PULSE OUTPUT"
        '
        'Warning
        '
        Me.Warning.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Warning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Warning.Controls.Add(Me.Panel13)
        Me.Warning.Controls.Add(Me.ranelReset)
        Me.Warning.Controls.Add(Me.Panel16)
        Me.Warning.Controls.Add(Me.PanelMonitor)
        Me.Warning.Controls.Add(Me.Panel14)
        Me.Warning.Controls.Add(Me.Panel15)
        Me.Warning.Location = New System.Drawing.Point(536, 66)
        Me.Warning.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(335, 440)
        Me.Warning.TabIndex = 185
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Controls.Add(Me.Label24)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.rate_A)
        Me.Panel13.Controls.Add(Me.total_A)
        Me.Panel13.Location = New System.Drawing.Point(16, 12)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(162, 120)
        Me.Panel13.TabIndex = 176
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Sensor A"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(10, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 153
        Me.Label24.Text = "Rate"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 167
        Me.Label12.Text = "Total"
        '
        'rate_A
        '
        Me.rate_A.BackColor = System.Drawing.Color.Black
        Me.rate_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rate_A.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rate_A.ForeColor = System.Drawing.Color.Cyan
        Me.rate_A.Location = New System.Drawing.Point(10, 47)
        Me.rate_A.Name = "rate_A"
        Me.rate_A.Size = New System.Drawing.Size(135, 22)
        Me.rate_A.TabIndex = 152
        Me.rate_A.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'total_A
        '
        Me.total_A.BackColor = System.Drawing.Color.Black
        Me.total_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.total_A.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total_A.ForeColor = System.Drawing.Color.Tomato
        Me.total_A.Location = New System.Drawing.Point(10, 90)
        Me.total_A.Name = "total_A"
        Me.total_A.Size = New System.Drawing.Size(135, 22)
        Me.total_A.TabIndex = 163
        Me.total_A.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ranelReset
        '
        Me.ranelReset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ranelReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ranelReset.Location = New System.Drawing.Point(184, 138)
        Me.ranelReset.Name = "ranelReset"
        Me.ranelReset.Size = New System.Drawing.Size(142, 166)
        Me.ranelReset.TabIndex = 180
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.OutSignal)
        Me.Panel16.Location = New System.Drawing.Point(184, 318)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(142, 106)
        Me.Panel16.TabIndex = 179
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Output Signal"
        '
        'OutSignal
        '
        Me.OutSignal.BackColor = System.Drawing.Color.Black
        Me.OutSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutSignal.ForeColor = System.Drawing.Color.Red
        Me.OutSignal.Location = New System.Drawing.Point(21, 29)
        Me.OutSignal.Name = "OutSignal"
        Me.OutSignal.Size = New System.Drawing.Size(94, 22)
        Me.OutSignal.TabIndex = 147
        Me.OutSignal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMonitor.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(184, 12)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(143, 120)
        Me.PanelMonitor.TabIndex = 158
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 16)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(39, 42)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(79, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonScreen.Location = New System.Drawing.Point(8, 75)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(121, 24)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.Text = "START"
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'lblMonitor
        '
        Me.lblMonitor.AutoSize = True
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(3, 3)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(72, 16)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "RECORD"
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHalt.Location = New System.Drawing.Point(8, 75)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(121, 24)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.Text = "STOP"
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label37)
        Me.Panel14.Controls.Add(Me.Label25)
        Me.Panel14.Controls.Add(Me.Label32)
        Me.Panel14.Controls.Add(Me.Frequency_B)
        Me.Panel14.Controls.Add(Me.rate_B)
        Me.Panel14.Controls.Add(Me.total_B)
        Me.Panel14.Location = New System.Drawing.Point(16, 138)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(162, 120)
        Me.Panel14.TabIndex = 177
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(71, 16)
        Me.Label37.TabIndex = 171
        Me.Label37.Text = "Sensor B"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(36, 13)
        Me.Label25.TabIndex = 170
        Me.Label25.Text = "Total"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 13)
        Me.Label32.TabIndex = 164
        Me.Label32.Text = "Rate"
        '
        'Frequency_B
        '
        Me.Frequency_B.BackColor = System.Drawing.Color.Black
        Me.Frequency_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frequency_B.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frequency_B.ForeColor = System.Drawing.Color.SpringGreen
        Me.Frequency_B.Location = New System.Drawing.Point(80, 6)
        Me.Frequency_B.Name = "Frequency_B"
        Me.Frequency_B.Size = New System.Drawing.Size(65, 22)
        Me.Frequency_B.TabIndex = 166
        Me.Frequency_B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rate_B
        '
        Me.rate_B.BackColor = System.Drawing.Color.Black
        Me.rate_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rate_B.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rate_B.ForeColor = System.Drawing.Color.Cyan
        Me.rate_B.Location = New System.Drawing.Point(10, 47)
        Me.rate_B.Name = "rate_B"
        Me.rate_B.Size = New System.Drawing.Size(135, 22)
        Me.rate_B.TabIndex = 169
        Me.rate_B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'total_B
        '
        Me.total_B.BackColor = System.Drawing.Color.Black
        Me.total_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.total_B.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total_B.ForeColor = System.Drawing.Color.Tomato
        Me.total_B.Location = New System.Drawing.Point(10, 90)
        Me.total_B.Name = "total_B"
        Me.total_B.Size = New System.Drawing.Size(135, 22)
        Me.total_B.TabIndex = 174
        Me.total_B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label77)
        Me.Panel15.Controls.Add(Me.Label69)
        Me.Panel15.Controls.Add(Me.Label78)
        Me.Panel15.Controls.Add(Me.Label76)
        Me.Panel15.Controls.Add(Me.RateFunction_Data)
        Me.Panel15.Controls.Add(Me.TotalFunction_Data)
        Me.Panel15.Controls.Add(Me.TotalFunctionData)
        Me.Panel15.Location = New System.Drawing.Point(16, 264)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(162, 160)
        Me.Panel15.TabIndex = 178
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(9, 59)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(36, 13)
        Me.Label77.TabIndex = 178
        Me.Label77.Text = "Total"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(9, 20)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(34, 13)
        Me.Label69.TabIndex = 177
        Me.Label69.Text = "Rate"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(7, 101)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(104, 16)
        Me.Label78.TabIndex = 174
        Me.Label78.Text = "Batch Counter"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(3, 2)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(74, 16)
        Me.Label76.TabIndex = 172
        Me.Label76.Text = "Functions"
        '
        'RateFunction_Data
        '
        Me.RateFunction_Data.BackColor = System.Drawing.Color.Black
        Me.RateFunction_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RateFunction_Data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateFunction_Data.ForeColor = System.Drawing.Color.Cyan
        Me.RateFunction_Data.Location = New System.Drawing.Point(10, 36)
        Me.RateFunction_Data.Name = "RateFunction_Data"
        Me.RateFunction_Data.Size = New System.Drawing.Size(135, 22)
        Me.RateFunction_Data.TabIndex = 173
        Me.RateFunction_Data.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotalFunction_Data
        '
        Me.TotalFunction_Data.BackColor = System.Drawing.Color.Black
        Me.TotalFunction_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalFunction_Data.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalFunction_Data.ForeColor = System.Drawing.Color.Tomato
        Me.TotalFunction_Data.Location = New System.Drawing.Point(10, 74)
        Me.TotalFunction_Data.Name = "TotalFunction_Data"
        Me.TotalFunction_Data.Size = New System.Drawing.Size(135, 22)
        Me.TotalFunction_Data.TabIndex = 176
        Me.TotalFunction_Data.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotalFunctionData
        '
        Me.TotalFunctionData.BackColor = System.Drawing.Color.Black
        Me.TotalFunctionData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalFunctionData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalFunctionData.ForeColor = System.Drawing.Color.White
        Me.TotalFunctionData.Location = New System.Drawing.Point(10, 117)
        Me.TotalFunctionData.Name = "TotalFunctionData"
        Me.TotalFunctionData.Size = New System.Drawing.Size(135, 22)
        Me.TotalFunctionData.TabIndex = 175
        Me.TotalFunctionData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VALNOTRA2000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(883, 518)
        Me.Controls.Add(Me.Warning)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA2000"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VELNOTRO"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.sytem.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.Ud_Device_Number, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.CH1_IP.ResumeLayout(False)
        Me.CH1_IP.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.UDTimeConstant1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProcessIn1.ResumeLayout(False)
        Me.PanelProcessIn1.PerformLayout()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UdSignalInHigh1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UdSignalInLow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTempIn1.ResumeLayout(False)
        Me.panelTempIn1.PerformLayout()
        Me.Ch1_Out.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.SignalOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.ProcessOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProcessOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ch2_Out.ResumeLayout(False)
        Me.PanelPulse.ResumeLayout(False)
        Me.PanelPulse.PerformLayout()
        Me.PanelPulseAction.ResumeLayout(False)
        Me.PanelPulseAction.PerformLayout()
        CType(Me.BatchReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulseDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTripAction.ResumeLayout(False)
        Me.PanelTripAction.PerformLayout()
        CType(Me.RelayHyst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RelaySetpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Warning.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        Me.PanelMonitor.PerformLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
