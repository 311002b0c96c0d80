Partial Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CH1_Panel As System.Windows.Forms.Panel
    Friend WithEvents CH1_Out_Panel As System.Windows.Forms.Panel
    Friend WithEvents data_ch1_mA As System.Windows.Forms.Label
    Friend WithEvents data_ch2_mA As System.Windows.Forms.Label
    Friend WithEvents Ch2_out_panel As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTag As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_sensor_data As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents data_deltaT As System.Windows.Forms.Label
    Friend WithEvents data_dew_point As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents data_Tamb As System.Windows.Forms.Label
    Friend WithEvents data_RH As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CH1OutputSelect As System.Windows.Forms.ComboBox

    ' The plainest layout: it creates the controls the code uses, placed as on the sister form VALNOTRA160V.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA160))
        Me.DataSet1 = New System.Data.DataSet()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CH1_Panel = New System.Windows.Forms.Panel()
        Me.CH1_Out_Panel = New System.Windows.Forms.Panel()
        Me.data_ch1_mA = New System.Windows.Forms.Label()
        Me.data_ch2_mA = New System.Windows.Forms.Label()
        Me.Ch2_out_panel = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.PanelTag = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel_sensor_data = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.data_deltaT = New System.Windows.Forms.Label()
        Me.data_dew_point = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.data_Tamb = New System.Windows.Forms.Label()
        Me.data_RH = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CH1OutputSelect = New System.Windows.Forms.ComboBox()
        Me.TxtCalData_20mA_CH2 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH2 = New System.Windows.Forms.TextBox()
        Me.CalCH2_20mA = New System.Windows.Forms.Button()
        Me.CalCH2_4mA = New System.Windows.Forms.Button()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.PresetCH1_20mA = New System.Windows.Forms.Button()
        Me.PresetCH1_4mA = New System.Windows.Forms.Button()
        Me.TxtCalData_20mA_CH1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4mA_CH1 = New System.Windows.Forms.TextBox()
        Me.CalCH1_20mA = New System.Windows.Forms.Button()
        Me.CalCH1_4mA = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_CH2_Cal = New System.Windows.Forms.Panel()
        Me.SaveCal = New System.Windows.Forms.Button()
        Me.LoadCal = New System.Windows.Forms.Button()
        Me.TextBoxType = New System.Windows.Forms.TextBox()
        Me.resultspanel = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SingTab = New System.Windows.Forms.TabPage()
        Me.DualTab = New System.Windows.Forms.TabPage()
        Me.CH2_INFO = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabB = New System.Windows.Forms.TabPage()
        Me.TabC = New System.Windows.Forms.TabPage()
        Me.TabD = New System.Windows.Forms.TabPage()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabA = New System.Windows.Forms.TabPage()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.channel_select = New System.Windows.Forms.ToolStripButton()
        Me.DVM_Port = New System.IO.Ports.SerialPort(Me.components)
        Me.Relay_Port = New System.IO.Ports.SerialPort(Me.components)
        Me.PanelAutoCal = New System.Windows.Forms.Panel()
        Me.GoAutoCal = New System.Windows.Forms.Button()
        Me.ExitAutoCal = New System.Windows.Forms.Button()
        Me.InitPorts = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.DVM_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.StopTest = New System.Windows.Forms.Button()
        Me.StartTest = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.High_RH_Out = New System.Windows.Forms.TextBox()
        Me.High_RH_In = New System.Windows.Forms.TextBox()
        Me.Mid_RH_Out = New System.Windows.Forms.TextBox()
        Me.Ch1Lowrange = New System.Windows.Forms.NumericUpDown()
        Me.Lk1Source = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Ch1HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LK1HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LK1LowRange = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Ch1ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LK1ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PanelLink4 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Lk4Source = New System.Windows.Forms.ComboBox()
        Me.LK4ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LK4HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LK4LowRange = New System.Windows.Forms.NumericUpDown()
        Me.PanelLink3 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Lk3Source = New System.Windows.Forms.ComboBox()
        Me.LK3ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LK3HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LK3LowRange = New System.Windows.Forms.NumericUpDown()
        Me.PanelLink2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Lk2Source = New System.Windows.Forms.ComboBox()
        Me.LK2ErrorSignal = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LK2HighRange = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LK2LowRange = New System.Windows.Forms.NumericUpDown()
        Me.PanelLink1 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PanelOffset = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TemperatureOffset = New System.Windows.Forms.NumericUpDown()
        Me.HumidityOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.PanelCalibration = New System.Windows.Forms.Panel()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Mid_RH_In = New System.Windows.Forms.TextBox()
        Me.Low_RH_Out = New System.Windows.Forms.TextBox()
        Me.Low_RH_In = New System.Windows.Forms.TextBox()
        Me.Cal_high_RH = New System.Windows.Forms.Button()
        Me.Cal_Mid_RH = New System.Windows.Forms.Button()
        Me.Cal_Low_RH = New System.Windows.Forms.Button()
        Me.LowRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.MidRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.HighRH_sample = New System.Windows.Forms.NumericUpDown()
        Me.ButtonRH_Correction = New System.Windows.Forms.Button()
        Me.PanelCorrectRH = New System.Windows.Forms.Panel()
        Me.NumericUpDownPreset_Ta = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPreset_RH = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Preset_Ta = New System.Windows.Forms.CheckBox()
        Me.PresetRH = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Raw_Temp = New System.Windows.Forms.TextBox()
        Me.Raw_RH = New System.Windows.Forms.TextBox()
        Me.ButtonresetCorrection = New System.Windows.Forms.Button()
        Me.txtTagNumber1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagNumber1.Location = New System.Drawing.Point(6, 24)
        Me.txtTagNumber1.Size = New System.Drawing.Size(184, 20)
        Me.Label5.Location = New System.Drawing.Point(5, 8)
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.Text = "CH1 Out"
        Me.CH1_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_Panel.Location = New System.Drawing.Point(10, 54)
        Me.CH1_Panel.Size = New System.Drawing.Size(797, 54)
        Me.CH1_Out_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CH1_Out_Panel.Location = New System.Drawing.Point(523, 569)
        Me.CH1_Out_Panel.Size = New System.Drawing.Size(139, 63)
        Me.data_ch1_mA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_ch1_mA.Location = New System.Drawing.Point(10, 30)
        Me.data_ch1_mA.Size = New System.Drawing.Size(101, 22)
        Me.data_ch2_mA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_ch2_mA.Location = New System.Drawing.Point(13, 30)
        Me.data_ch2_mA.Size = New System.Drawing.Size(101, 22)
        Me.Ch2_out_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ch2_out_panel.Location = New System.Drawing.Point(668, 569)
        Me.Ch2_out_panel.Size = New System.Drawing.Size(139, 63)
        Me.Timer1.Interval = 5000
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator8, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator7, Me.ToolStripButtonHelp, Me.ToolStripSeparator9, Me.ToolStripWarning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(819, 25)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.PanelTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTag.Location = New System.Drawing.Point(293, 515)
        Me.PanelTag.Size = New System.Drawing.Size(514, 48)
        Me.Label2.Location = New System.Drawing.Point(3, 1)
        Me.Label2.Size = New System.Drawing.Size(94, 16)
        Me.Label2.Text = "Tag Number"
        Me.Timerscan.Interval = 1000
        Me.ToolStripButtonScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonScan.Image = My.Resources.Resources.record8
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripSeparator7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripButtonHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHelp.Image = My.Resources.Resources.question3
        Me.ToolStripButtonHelp.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonHelp.Text = "? HELP"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.PanelMonitor.Location = New System.Drawing.Point(196, 3)
        Me.PanelMonitor.Size = New System.Drawing.Size(313, 39)
        Me.Label11.Location = New System.Drawing.Point(79, 16)
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.Text = "Rate (Mins)"
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(172, 14)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Size = New System.Drawing.Size(69, 22)
        Me.ScanRate.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.lblMonitor.Location = New System.Drawing.Point(13, 0)
        Me.lblMonitor.Size = New System.Drawing.Size(59, 16)
        Me.lblMonitor.Text = "Record"
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(247, 14)
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(279, 13)
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.Text = "CH1 mA Out"
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.Text = "CH2 mA Out"
        Me.Panel_sensor_data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_sensor_data.Location = New System.Drawing.Point(8, 568)
        Me.Panel_sensor_data.Size = New System.Drawing.Size(509, 63)
        Me.Label16.Location = New System.Drawing.Point(409, 15)
        Me.Label16.Size = New System.Drawing.Size(70, 15)
        Me.Label16.Text = "(Ta - Tdp)"
        Me.Label15.Location = New System.Drawing.Point(285, 15)
        Me.Label15.Size = New System.Drawing.Size(109, 15)
        Me.Label15.Text = "Tdp (Dew point)"
        Me.data_deltaT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_deltaT.Location = New System.Drawing.Point(401, 32)
        Me.data_deltaT.Size = New System.Drawing.Size(94, 22)
        Me.data_dew_point.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_dew_point.Location = New System.Drawing.Point(290, 32)
        Me.data_dew_point.Size = New System.Drawing.Size(94, 22)
        Me.Label6.Location = New System.Drawing.Point(7, 0)
        Me.Label6.Size = New System.Drawing.Size(94, 16)
        Me.Label6.Text = "Sensor Data"
        Me.data_Tamb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_Tamb.Location = New System.Drawing.Point(184, 31)
        Me.data_Tamb.Size = New System.Drawing.Size(94, 22)
        Me.data_RH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.data_RH.Location = New System.Drawing.Point(83, 31)
        Me.data_RH.Size = New System.Drawing.Size(94, 22)
        Me.Label9.Location = New System.Drawing.Point(180, 16)
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.Text = "Tamb"
        Me.Label10.Location = New System.Drawing.Point(81, 16)
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.Text = "% RH"
        Me.Label7.Location = New System.Drawing.Point(145, 8)
        Me.Label7.Size = New System.Drawing.Size(57, 16)
        Me.Label7.Text = "Source"
        Me.CH1OutputSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CH1OutputSelect.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.CH1OutputSelect.Location = New System.Drawing.Point(74, 27)
        Me.CH1OutputSelect.Size = New System.Drawing.Size(127, 24)
        Me.TxtCalData_20mA_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_20mA_CH2.Location = New System.Drawing.Point(111, 33)
        Me.TxtCalData_20mA_CH2.ReadOnly = True
        Me.TxtCalData_20mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4mA_CH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_4mA_CH2.Location = New System.Drawing.Point(111, 6)
        Me.TxtCalData_4mA_CH2.ReadOnly = True
        Me.TxtCalData_4mA_CH2.Size = New System.Drawing.Size(71, 20)
        Me.CalCH2_20mA.Location = New System.Drawing.Point(9, 32)
        Me.CalCH2_20mA.Size = New System.Drawing.Size(96, 24)
        Me.CalCH2_20mA.Text = "CH2 20mA CAL"
        Me.CalCH2_4mA.Location = New System.Drawing.Point(9, 4)
        Me.CalCH2_4mA.Size = New System.Drawing.Size(96, 24)
        Me.CalCH2_4mA.Text = "CH2 4mA CAL"
        Me.txtCalSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalSample.Location = New System.Drawing.Point(13, 63)
        Me.txtCalSample.Size = New System.Drawing.Size(99, 32)
        Me.PresetCH1_20mA.Location = New System.Drawing.Point(13, 34)
        Me.PresetCH1_20mA.Size = New System.Drawing.Size(74, 24)
        Me.PresetCH1_20mA.Text = "Set 20mA"
        Me.PresetCH1_4mA.Location = New System.Drawing.Point(13, 7)
        Me.PresetCH1_4mA.Size = New System.Drawing.Size(74, 24)
        Me.PresetCH1_4mA.Text = "Set 4mA"
        Me.TxtCalData_20mA_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_20mA_CH1.Location = New System.Drawing.Point(215, 35)
        Me.TxtCalData_20mA_CH1.ReadOnly = True
        Me.TxtCalData_20mA_CH1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4mA_CH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_4mA_CH1.Location = New System.Drawing.Point(216, 9)
        Me.TxtCalData_4mA_CH1.ReadOnly = True
        Me.TxtCalData_4mA_CH1.Size = New System.Drawing.Size(70, 20)
        Me.CalCH1_20mA.Location = New System.Drawing.Point(111, 33)
        Me.CalCH1_20mA.Size = New System.Drawing.Size(96, 24)
        Me.CalCH1_20mA.Text = "CH1 20mA CAL"
        Me.CalCH1_4mA.Location = New System.Drawing.Point(111, 5)
        Me.CalCH1_4mA.Size = New System.Drawing.Size(96, 24)
        Me.CalCH1_4mA.Text = "CH1 4mA CAL"
        Me.Timer2.Interval = 300
        Me.Timer3.Interval = 300
        Me.Timer4.Interval = 300
        Me.Timer5.Interval = 300
        Me.Panel_CH2_Cal.Location = New System.Drawing.Point(290, 3)
        Me.Panel_CH2_Cal.Size = New System.Drawing.Size(192, 62)
        Me.SaveCal.Location = New System.Drawing.Point(124, 61)
        Me.SaveCal.Size = New System.Drawing.Size(53, 24)
        Me.SaveCal.Text = "Save"
        Me.LoadCal.Location = New System.Drawing.Point(124, 88)
        Me.LoadCal.Size = New System.Drawing.Size(53, 24)
        Me.LoadCal.Text = "Load"
        Me.TextBoxType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxType.Location = New System.Drawing.Point(10, 28)
        Me.TextBoxType.Size = New System.Drawing.Size(797, 22)
        Me.resultspanel.Location = New System.Drawing.Point(470, 40)
        Me.resultspanel.Size = New System.Drawing.Size(330, 130)
        Me.resultspanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabControl1.Location = New System.Drawing.Point(8, 111)
        Me.TabControl1.Size = New System.Drawing.Size(808, 370)
        Me.SingTab.Text = "Single"
        Me.DualTab.Text = "Dual"
        Me.CH2_INFO.Location = New System.Drawing.Point(7, 1)
        Me.CH2_INFO.Size = New System.Drawing.Size(400, 16)
        Me.CH2_INFO.Text = "CH2 OUT"
        Me.TabControl2.Location = New System.Drawing.Point(3, 268)
        Me.TabControl2.Size = New System.Drawing.Size(300, 70)
        Me.TabB.Text = "B"
        Me.TabC.Text = "C"
        Me.TabD.Text = "D"
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabA.Text = "A"
        Me.channel_select.Text = "S"
        Me.PanelAutoCal.Location = New System.Drawing.Point(8, 111)
        Me.PanelAutoCal.Size = New System.Drawing.Size(808, 370)
        Me.PanelAutoCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoAutoCal.Location = New System.Drawing.Point(500, 33)
        Me.GoAutoCal.Size = New System.Drawing.Size(120, 24)
        Me.GoAutoCal.Text = "Auto Cal"
        Me.ExitAutoCal.Location = New System.Drawing.Point(570, 8)
        Me.ExitAutoCal.Size = New System.Drawing.Size(90, 24)
        Me.ExitAutoCal.Text = "Exit"
        Me.InitPorts.Location = New System.Drawing.Point(270, 8)
        Me.InitPorts.Size = New System.Drawing.Size(90, 24)
        Me.InitPorts.Text = "Init Ports"
        Me.Label17.Location = New System.Drawing.Point(512, 30)
        Me.Label17.Size = New System.Drawing.Size(21, 16)
        Me.Label17.Text = "to"
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Size = New System.Drawing.Size(300, 16)
        Me.Label1.Text = "RH Correction"
        Me.ComboBox2.Location = New System.Drawing.Point(140, 10)
        Me.ComboBox2.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox1.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(120, 21)
        Me.ListBox1.Location = New System.Drawing.Point(10, 40)
        Me.ListBox1.Size = New System.Drawing.Size(450, 320)
        Me.StopTest.Location = New System.Drawing.Point(470, 8)
        Me.StopTest.Size = New System.Drawing.Size(90, 24)
        Me.StopTest.Text = "Stop Test"
        Me.StartTest.Location = New System.Drawing.Point(370, 8)
        Me.StartTest.Size = New System.Drawing.Size(90, 24)
        Me.StartTest.Text = "Start Test"
        Me.Label21.Location = New System.Drawing.Point(432, 8)
        Me.Label21.Size = New System.Drawing.Size(52, 16)
        Me.Label21.Text = "Signal"
        Me.Label20.Location = New System.Drawing.Point(431, 8)
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.Text = "Signal "
        Me.Label19.Location = New System.Drawing.Point(489, 8)
        Me.Label19.Size = New System.Drawing.Size(18, 16)
        Me.Label19.Text = "mA"
        Me.Label18.Location = New System.Drawing.Point(490, 8)
        Me.Label18.Size = New System.Drawing.Size(18, 16)
        Me.Label18.Text = "mA"
        Me.TextBox4.Location = New System.Drawing.Point(90, 95)
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.Location = New System.Drawing.Point(90, 65)
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.Location = New System.Drawing.Point(90, 35)
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.Location = New System.Drawing.Point(90, 5)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.Panel5.Location = New System.Drawing.Point(670, 8)
        Me.Panel5.Size = New System.Drawing.Size(40, 24)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(5, 98)
        Me.Label25.Size = New System.Drawing.Size(80, 16)
        Me.Label25.Text = "CH2 20mA"
        Me.Label24.Location = New System.Drawing.Point(5, 68)
        Me.Label24.Size = New System.Drawing.Size(80, 16)
        Me.Label24.Text = "CH1 20mA"
        Me.Label22.Location = New System.Drawing.Point(5, 8)
        Me.Label22.Size = New System.Drawing.Size(80, 16)
        Me.Label22.Text = "CH1 4mA"
        Me.High_RH_Out.Location = New System.Drawing.Point(190, 125)
        Me.High_RH_Out.Size = New System.Drawing.Size(80, 20)
        Me.High_RH_In.Location = New System.Drawing.Point(100, 125)
        Me.High_RH_In.Size = New System.Drawing.Size(80, 20)
        Me.Mid_RH_Out.Location = New System.Drawing.Point(190, 95)
        Me.Mid_RH_Out.Size = New System.Drawing.Size(80, 20)
        Me.Ch1Lowrange.DecimalPlaces = 1
        Me.Ch1Lowrange.Location = New System.Drawing.Point(218, 29)
        Me.Ch1Lowrange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.Ch1Lowrange.Size = New System.Drawing.Size(67, 22)
        Me.Lk1Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk1Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk1Source.Location = New System.Drawing.Point(73, 27)
        Me.Lk1Source.Size = New System.Drawing.Size(127, 24)
        Me.Label13.Location = New System.Drawing.Point(215, 8)
        Me.Label13.Size = New System.Drawing.Size(81, 16)
        Me.Label13.Text = "Set Range"
        Me.Label14.Location = New System.Drawing.Point(214, 8)
        Me.Label14.Size = New System.Drawing.Size(81, 16)
        Me.Label14.Text = "Set Range"
        Me.Label8.Location = New System.Drawing.Point(147, 8)
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.Text = "Source"
        Me.Label26.Location = New System.Drawing.Point(291, 31)
        Me.Label26.Size = New System.Drawing.Size(21, 16)
        Me.Label26.Text = "to"
        Me.Ch1HighRange.DecimalPlaces = 1
        Me.Ch1HighRange.Location = New System.Drawing.Point(317, 29)
        Me.Ch1HighRange.Size = New System.Drawing.Size(67, 22)
        Me.Ch1HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label27.Location = New System.Drawing.Point(289, 30)
        Me.Label27.Size = New System.Drawing.Size(21, 16)
        Me.Label27.Text = "to"
        Me.LK1HighRange.DecimalPlaces = 1
        Me.LK1HighRange.Location = New System.Drawing.Point(316, 29)
        Me.LK1HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK1HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LK1LowRange.DecimalPlaces = 1
        Me.LK1LowRange.Location = New System.Drawing.Point(217, 29)
        Me.LK1LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK1LowRange.Size = New System.Drawing.Size(67, 22)
        Me.Label31.Location = New System.Drawing.Point(748, 8)
        Me.Label31.Size = New System.Drawing.Size(18, 16)
        Me.Label31.Text = "mA"
        Me.Ch1ErrorSignal.DecimalPlaces = 2
        Me.Ch1ErrorSignal.Location = New System.Drawing.Point(657, 28)
        Me.Ch1ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Ch1ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.Ch1ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.Ch1ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Label28.Location = New System.Drawing.Point(651, 8)
        Me.Label28.Size = New System.Drawing.Size(90, 16)
        Me.Label28.Text = "Error Signal"
        Me.Label32.Location = New System.Drawing.Point(747, 8)
        Me.Label32.Size = New System.Drawing.Size(18, 16)
        Me.Label32.Text = "mA"
        Me.LK1ErrorSignal.DecimalPlaces = 2
        Me.LK1ErrorSignal.Location = New System.Drawing.Point(656, 28)
        Me.LK1ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK1ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK1ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK1ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Label29.Location = New System.Drawing.Point(650, 8)
        Me.Label29.Size = New System.Drawing.Size(94, 16)
        Me.Label29.Text = " Error Signal"
        Me.PanelLink4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink4.Location = New System.Drawing.Point(1, 209)
        Me.PanelLink4.Size = New System.Drawing.Size(798, 54)
        Me.Label52.Location = New System.Drawing.Point(10, 8)
        Me.Label52.Size = New System.Drawing.Size(19, 16)
        Me.Label52.Text = "D"
        Me.Label53.Location = New System.Drawing.Point(749, 8)
        Me.Label53.Size = New System.Drawing.Size(18, 16)
        Me.Label53.Text = "mA"
        Me.Lk4Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk4Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk4Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk4Source.Size = New System.Drawing.Size(128, 24)
        Me.LK4ErrorSignal.DecimalPlaces = 2
        Me.LK4ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK4ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK4ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK4ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK4ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Label54.Location = New System.Drawing.Point(652, 8)
        Me.Label54.Size = New System.Drawing.Size(90, 16)
        Me.Label54.Text = "Error Signal"
        Me.Label55.Location = New System.Drawing.Point(149, 8)
        Me.Label55.Size = New System.Drawing.Size(57, 16)
        Me.Label55.Text = "Source"
        Me.LK4HighRange.DecimalPlaces = 1
        Me.LK4HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK4HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK4HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label57.Location = New System.Drawing.Point(293, 33)
        Me.Label57.Size = New System.Drawing.Size(21, 16)
        Me.Label57.Text = "to"
        Me.Label59.Location = New System.Drawing.Point(216, 8)
        Me.Label59.Size = New System.Drawing.Size(81, 16)
        Me.Label59.Text = "Set Range"
        Me.LK4LowRange.DecimalPlaces = 1
        Me.LK4LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK4LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK4LowRange.Size = New System.Drawing.Size(67, 22)
        Me.PanelLink3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink3.Location = New System.Drawing.Point(1, 147)
        Me.PanelLink3.Size = New System.Drawing.Size(798, 54)
        Me.Label43.Location = New System.Drawing.Point(10, 8)
        Me.Label43.Size = New System.Drawing.Size(18, 16)
        Me.Label43.Text = "C"
        Me.Label44.Location = New System.Drawing.Point(749, 8)
        Me.Label44.Size = New System.Drawing.Size(18, 16)
        Me.Label44.Text = "mA"
        Me.Lk3Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk3Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk3Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk3Source.Size = New System.Drawing.Size(128, 24)
        Me.LK3ErrorSignal.DecimalPlaces = 2
        Me.LK3ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK3ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK3ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK3ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK3ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Label45.Location = New System.Drawing.Point(652, 8)
        Me.Label45.Size = New System.Drawing.Size(90, 16)
        Me.Label45.Text = "Error Signal"
        Me.Label46.Location = New System.Drawing.Point(149, 8)
        Me.Label46.Size = New System.Drawing.Size(57, 16)
        Me.Label46.Text = "Source"
        Me.LK3HighRange.DecimalPlaces = 1
        Me.LK3HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK3HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK3HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label48.Location = New System.Drawing.Point(293, 34)
        Me.Label48.Size = New System.Drawing.Size(21, 16)
        Me.Label48.Text = "to"
        Me.Label50.Location = New System.Drawing.Point(216, 8)
        Me.Label50.Size = New System.Drawing.Size(81, 16)
        Me.Label50.Text = "Set Range"
        Me.LK3LowRange.DecimalPlaces = 1
        Me.LK3LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK3LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK3LowRange.Size = New System.Drawing.Size(67, 22)
        Me.PanelLink2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink2.Location = New System.Drawing.Point(1, 81)
        Me.PanelLink2.Size = New System.Drawing.Size(798, 54)
        Me.Label34.Location = New System.Drawing.Point(10, 8)
        Me.Label34.Size = New System.Drawing.Size(18, 16)
        Me.Label34.Text = "B"
        Me.Label35.Location = New System.Drawing.Point(749, 8)
        Me.Label35.Size = New System.Drawing.Size(18, 16)
        Me.Label35.Text = "mA"
        Me.Lk2Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lk2Source.Items.AddRange(New Object() {"RH", "Tamb", "Dew Point", "Delta T"})
        Me.Lk2Source.Location = New System.Drawing.Point(75, 27)
        Me.Lk2Source.Size = New System.Drawing.Size(127, 24)
        Me.LK2ErrorSignal.DecimalPlaces = 2
        Me.LK2ErrorSignal.Location = New System.Drawing.Point(658, 28)
        Me.LK2ErrorSignal.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.LK2ErrorSignal.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.LK2ErrorSignal.Size = New System.Drawing.Size(67, 22)
        Me.LK2ErrorSignal.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.Label36.Location = New System.Drawing.Point(652, 8)
        Me.Label36.Size = New System.Drawing.Size(90, 16)
        Me.Label36.Text = "Error Signal"
        Me.Label37.Location = New System.Drawing.Point(149, 8)
        Me.Label37.Size = New System.Drawing.Size(57, 16)
        Me.Label37.Text = "Source"
        Me.LK2HighRange.DecimalPlaces = 1
        Me.LK2HighRange.Location = New System.Drawing.Point(318, 29)
        Me.LK2HighRange.Size = New System.Drawing.Size(67, 22)
        Me.LK2HighRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label39.Location = New System.Drawing.Point(293, 33)
        Me.Label39.Size = New System.Drawing.Size(21, 16)
        Me.Label39.Text = "to"
        Me.Label41.Location = New System.Drawing.Point(216, 8)
        Me.Label41.Size = New System.Drawing.Size(81, 16)
        Me.Label41.Text = "Set Range"
        Me.LK2LowRange.DecimalPlaces = 1
        Me.LK2LowRange.Location = New System.Drawing.Point(219, 29)
        Me.LK2LowRange.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.LK2LowRange.Size = New System.Drawing.Size(67, 22)
        Me.PanelLink1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLink1.Location = New System.Drawing.Point(3, 21)
        Me.PanelLink1.Size = New System.Drawing.Size(796, 54)
        Me.Label33.Location = New System.Drawing.Point(8, 8)
        Me.Label33.Size = New System.Drawing.Size(18, 16)
        Me.Label33.Text = "A"
        Me.PanelOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOffset.Location = New System.Drawing.Point(8, 515)
        Me.PanelOffset.Size = New System.Drawing.Size(279, 48)
        Me.Label64.Location = New System.Drawing.Point(137, 22)
        Me.Label64.Size = New System.Drawing.Size(21, 16)
        Me.Label64.Text = "%"
        Me.Label63.Location = New System.Drawing.Point(241, 22)
        Me.Label63.Size = New System.Drawing.Size(23, 16)
        Me.Label63.Text = "°C"
        Me.TemperatureOffset.DecimalPlaces = 1
        Me.TemperatureOffset.Location = New System.Drawing.Point(168, 20)
        Me.TemperatureOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TemperatureOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.TemperatureOffset.Size = New System.Drawing.Size(67, 22)
        Me.HumidityOffset.DecimalPlaces = 1
        Me.HumidityOffset.Location = New System.Drawing.Point(63, 20)
        Me.HumidityOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HumidityOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.HumidityOffset.Size = New System.Drawing.Size(67, 22)
        Me.Label12.Location = New System.Drawing.Point(5, 1)
        Me.Label12.Size = New System.Drawing.Size(101, 16)
        Me.Label12.Text = "Sensor Offset"
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        Me.PanelCalibration.Location = New System.Drawing.Point(3, 636)
        Me.PanelCalibration.Size = New System.Drawing.Size(813, 125)
        Me.ExitCal.Location = New System.Drawing.Point(340, 88)
        Me.ExitCal.Size = New System.Drawing.Size(79, 24)
        Me.ExitCal.Text = "Exit "
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(184, 88)
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(62, 24)
        Me.ButtonFactoryReset.Text = "Reset"
        Me.cmdReadCal.Location = New System.Drawing.Point(258, 88)
        Me.cmdReadCal.Size = New System.Drawing.Size(57, 24)
        Me.cmdReadCal.Text = "Read"
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Size = New System.Drawing.Size(799, 117)
        Me.Mid_RH_In.Location = New System.Drawing.Point(100, 95)
        Me.Mid_RH_In.Size = New System.Drawing.Size(80, 20)
        Me.Low_RH_Out.Location = New System.Drawing.Point(190, 65)
        Me.Low_RH_Out.Size = New System.Drawing.Size(80, 20)
        Me.Low_RH_In.Location = New System.Drawing.Point(100, 65)
        Me.Low_RH_In.Size = New System.Drawing.Size(80, 20)
        Me.Cal_high_RH.Location = New System.Drawing.Point(280, 123)
        Me.Cal_high_RH.Size = New System.Drawing.Size(90, 24)
        Me.Cal_high_RH.Text = "High RH"
        Me.Cal_Mid_RH.Location = New System.Drawing.Point(280, 93)
        Me.Cal_Mid_RH.Size = New System.Drawing.Size(90, 24)
        Me.Cal_Mid_RH.Text = "Mid RH"
        Me.Cal_Low_RH.Location = New System.Drawing.Point(280, 63)
        Me.Cal_Low_RH.Size = New System.Drawing.Size(90, 24)
        Me.Cal_Low_RH.Text = "Low RH"
        Me.LowRH_sample.Location = New System.Drawing.Point(10, 65)
        Me.LowRH_sample.Size = New System.Drawing.Size(80, 20)
        Me.LowRH_sample.DecimalPlaces = 1
        Me.MidRH_sample.Location = New System.Drawing.Point(10, 95)
        Me.MidRH_sample.Size = New System.Drawing.Size(80, 20)
        Me.MidRH_sample.DecimalPlaces = 1
        Me.HighRH_sample.Location = New System.Drawing.Point(10, 125)
        Me.HighRH_sample.Size = New System.Drawing.Size(80, 20)
        Me.HighRH_sample.DecimalPlaces = 1
        Me.ButtonRH_Correction.Location = New System.Drawing.Point(500, 5)
        Me.ButtonRH_Correction.Size = New System.Drawing.Size(120, 24)
        Me.ButtonRH_Correction.Text = "RH Correction"
        Me.PanelCorrectRH.Location = New System.Drawing.Point(8, 111)
        Me.PanelCorrectRH.Size = New System.Drawing.Size(808, 370)
        Me.PanelCorrectRH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownPreset_Ta.Location = New System.Drawing.Point(302, 485)
        Me.NumericUpDownPreset_Ta.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownPreset_Ta.DecimalPlaces = 1
        Me.NumericUpDownPreset_Ta.Minimum = New Decimal(-30)
        Me.NumericUpDownPreset_RH.Location = New System.Drawing.Point(112, 485)
        Me.NumericUpDownPreset_RH.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownPreset_RH.DecimalPlaces = 1
        Me.Label23.Location = New System.Drawing.Point(5, 38)
        Me.Label23.Size = New System.Drawing.Size(80, 16)
        Me.Label23.Text = "CH2 4mA"
        Me.Preset_Ta.Location = New System.Drawing.Point(200, 487)
        Me.Preset_Ta.Size = New System.Drawing.Size(100, 20)
        Me.Preset_Ta.Text = "Preset Ta"
        Me.PresetRH.Location = New System.Drawing.Point(10, 487)
        Me.PresetRH.Size = New System.Drawing.Size(100, 20)
        Me.PresetRH.Text = "Preset RH"
        Me.Label38.Location = New System.Drawing.Point(433, 8)
        Me.Label38.Size = New System.Drawing.Size(56, 16)
        Me.Label38.Text = "Signal "
        Me.Label30.Location = New System.Drawing.Point(512, 31)
        Me.Label30.Size = New System.Drawing.Size(21, 16)
        Me.Label30.Text = "to"
        Me.Raw_Temp.Location = New System.Drawing.Point(100, 35)
        Me.Raw_Temp.Size = New System.Drawing.Size(80, 20)
        Me.Raw_RH.Location = New System.Drawing.Point(10, 35)
        Me.Raw_RH.Size = New System.Drawing.Size(80, 20)
        Me.ButtonresetCorrection.Location = New System.Drawing.Point(280, 155)
        Me.ButtonresetCorrection.Size = New System.Drawing.Size(90, 24)
        Me.ButtonresetCorrection.Text = "Reset"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator8, Me.ToolStripButton1WorkingLoad, Me.ToolStripButtonScan, Me.ToolStripSeparator7, Me.ToolStripButtonHelp, Me.ToolStripSeparator9, Me.ToolStripSeparator10, Me.channel_select, Me.ToolStripWarning, Me.Calibration})
        Me.PanelTag.Controls.Add(Me.txtTagNumber1)
        Me.PanelTag.Controls.Add(Me.Label2)
        Me.PanelTag.Controls.Add(Me.PanelMonitor)
        Me.CH1_Panel.Controls.Add(Me.Label5)
        Me.CH1_Panel.Controls.Add(Me.Label7)
        Me.CH1_Panel.Controls.Add(Me.CH1OutputSelect)
        Me.CH1_Panel.Controls.Add(Me.Label17)
        Me.CH1_Panel.Controls.Add(Me.Label21)
        Me.CH1_Panel.Controls.Add(Me.Label18)
        Me.CH1_Panel.Controls.Add(Me.Ch1Lowrange)
        Me.CH1_Panel.Controls.Add(Me.Label13)
        Me.CH1_Panel.Controls.Add(Me.Label26)
        Me.CH1_Panel.Controls.Add(Me.Ch1HighRange)
        Me.CH1_Panel.Controls.Add(Me.Label31)
        Me.CH1_Panel.Controls.Add(Me.Ch1ErrorSignal)
        Me.CH1_Panel.Controls.Add(Me.Label28)
        Me.CH1_Out_Panel.Controls.Add(Me.data_ch1_mA)
        Me.CH1_Out_Panel.Controls.Add(Me.Label3)
        Me.Ch2_out_panel.Controls.Add(Me.data_ch2_mA)
        Me.Ch2_out_panel.Controls.Add(Me.Label4)
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.Panel_sensor_data.Controls.Add(Me.Label16)
        Me.Panel_sensor_data.Controls.Add(Me.Label15)
        Me.Panel_sensor_data.Controls.Add(Me.data_deltaT)
        Me.Panel_sensor_data.Controls.Add(Me.data_dew_point)
        Me.Panel_sensor_data.Controls.Add(Me.Label6)
        Me.Panel_sensor_data.Controls.Add(Me.data_Tamb)
        Me.Panel_sensor_data.Controls.Add(Me.data_RH)
        Me.Panel_sensor_data.Controls.Add(Me.Label9)
        Me.Panel_sensor_data.Controls.Add(Me.Label10)
        Me.Panel_CH2_Cal.Controls.Add(Me.TxtCalData_20mA_CH2)
        Me.Panel_CH2_Cal.Controls.Add(Me.TxtCalData_4mA_CH2)
        Me.Panel_CH2_Cal.Controls.Add(Me.CalCH2_20mA)
        Me.Panel_CH2_Cal.Controls.Add(Me.CalCH2_4mA)
        Me.Panel1.Controls.Add(Me.txtCalSample)
        Me.Panel1.Controls.Add(Me.PresetCH1_20mA)
        Me.Panel1.Controls.Add(Me.PresetCH1_4mA)
        Me.Panel1.Controls.Add(Me.TxtCalData_20mA_CH1)
        Me.Panel1.Controls.Add(Me.TxtCalData_4mA_CH1)
        Me.Panel1.Controls.Add(Me.CalCH1_20mA)
        Me.Panel1.Controls.Add(Me.CalCH1_4mA)
        Me.Panel1.Controls.Add(Me.Panel_CH2_Cal)
        Me.Panel1.Controls.Add(Me.SaveCal)
        Me.Panel1.Controls.Add(Me.LoadCal)
        Me.Panel1.Controls.Add(Me.GoAutoCal)
        Me.Panel1.Controls.Add(Me.ExitCal)
        Me.Panel1.Controls.Add(Me.ButtonFactoryReset)
        Me.Panel1.Controls.Add(Me.cmdReadCal)
        Me.Panel1.Controls.Add(Me.ButtonRH_Correction)
        Me.PanelAutoCal.Controls.Add(Me.resultspanel)
        Me.PanelAutoCal.Controls.Add(Me.ExitAutoCal)
        Me.PanelAutoCal.Controls.Add(Me.InitPorts)
        Me.PanelAutoCal.Controls.Add(Me.ComboBox2)
        Me.PanelAutoCal.Controls.Add(Me.ComboBox1)
        Me.PanelAutoCal.Controls.Add(Me.ListBox1)
        Me.PanelAutoCal.Controls.Add(Me.StopTest)
        Me.PanelAutoCal.Controls.Add(Me.StartTest)
        Me.PanelAutoCal.Controls.Add(Me.Panel5)
        Me.TabControl1.TabPages.Add(Me.SingTab)
        Me.TabControl1.TabPages.Add(Me.DualTab)
        Me.DualTab.Controls.Add(Me.CH2_INFO)
        Me.DualTab.Controls.Add(Me.TabControl2)
        Me.DualTab.Controls.Add(Me.PanelLink4)
        Me.DualTab.Controls.Add(Me.PanelLink3)
        Me.DualTab.Controls.Add(Me.PanelLink2)
        Me.DualTab.Controls.Add(Me.PanelLink1)
        Me.TabControl2.TabPages.Add(Me.TabB)
        Me.TabControl2.TabPages.Add(Me.TabC)
        Me.TabControl2.TabPages.Add(Me.TabD)
        Me.TabControl2.TabPages.Add(Me.TabA)
        Me.TabD.Controls.Add(Me.PictureBox4)
        Me.TabC.Controls.Add(Me.PictureBox3)
        Me.TabB.Controls.Add(Me.PictureBox2)
        Me.TabA.Controls.Add(Me.PictureBox1)
        Me.PanelCorrectRH.Controls.Add(Me.Label1)
        Me.PanelCorrectRH.Controls.Add(Me.High_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.High_RH_In)
        Me.PanelCorrectRH.Controls.Add(Me.Mid_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.Mid_RH_In)
        Me.PanelCorrectRH.Controls.Add(Me.Low_RH_Out)
        Me.PanelCorrectRH.Controls.Add(Me.Low_RH_In)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_high_RH)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_Mid_RH)
        Me.PanelCorrectRH.Controls.Add(Me.Cal_Low_RH)
        Me.PanelCorrectRH.Controls.Add(Me.LowRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.MidRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.HighRH_sample)
        Me.PanelCorrectRH.Controls.Add(Me.Raw_Temp)
        Me.PanelCorrectRH.Controls.Add(Me.Raw_RH)
        Me.PanelCorrectRH.Controls.Add(Me.ButtonresetCorrection)
        Me.PanelLink1.Controls.Add(Me.Label20)
        Me.PanelLink1.Controls.Add(Me.Label19)
        Me.PanelLink1.Controls.Add(Me.Lk1Source)
        Me.PanelLink1.Controls.Add(Me.Label14)
        Me.PanelLink1.Controls.Add(Me.Label8)
        Me.PanelLink1.Controls.Add(Me.Label27)
        Me.PanelLink1.Controls.Add(Me.LK1HighRange)
        Me.PanelLink1.Controls.Add(Me.LK1LowRange)
        Me.PanelLink1.Controls.Add(Me.Label32)
        Me.PanelLink1.Controls.Add(Me.LK1ErrorSignal)
        Me.PanelLink1.Controls.Add(Me.Label29)
        Me.PanelLink1.Controls.Add(Me.Label33)
        Me.PanelLink1.Controls.Add(Me.Label30)
        Me.resultspanel.Controls.Add(Me.TextBox4)
        Me.resultspanel.Controls.Add(Me.TextBox3)
        Me.resultspanel.Controls.Add(Me.TextBox2)
        Me.resultspanel.Controls.Add(Me.TextBox1)
        Me.resultspanel.Controls.Add(Me.Label25)
        Me.resultspanel.Controls.Add(Me.Label24)
        Me.resultspanel.Controls.Add(Me.Label22)
        Me.resultspanel.Controls.Add(Me.Label23)
        Me.PanelLink4.Controls.Add(Me.Label52)
        Me.PanelLink4.Controls.Add(Me.Label53)
        Me.PanelLink4.Controls.Add(Me.Lk4Source)
        Me.PanelLink4.Controls.Add(Me.LK4ErrorSignal)
        Me.PanelLink4.Controls.Add(Me.Label54)
        Me.PanelLink4.Controls.Add(Me.Label55)
        Me.PanelLink4.Controls.Add(Me.LK4HighRange)
        Me.PanelLink4.Controls.Add(Me.Label57)
        Me.PanelLink4.Controls.Add(Me.Label59)
        Me.PanelLink4.Controls.Add(Me.LK4LowRange)
        Me.PanelLink3.Controls.Add(Me.Label43)
        Me.PanelLink3.Controls.Add(Me.Label44)
        Me.PanelLink3.Controls.Add(Me.Lk3Source)
        Me.PanelLink3.Controls.Add(Me.LK3ErrorSignal)
        Me.PanelLink3.Controls.Add(Me.Label45)
        Me.PanelLink3.Controls.Add(Me.Label46)
        Me.PanelLink3.Controls.Add(Me.LK3HighRange)
        Me.PanelLink3.Controls.Add(Me.Label48)
        Me.PanelLink3.Controls.Add(Me.Label50)
        Me.PanelLink3.Controls.Add(Me.LK3LowRange)
        Me.PanelLink2.Controls.Add(Me.Label34)
        Me.PanelLink2.Controls.Add(Me.Label35)
        Me.PanelLink2.Controls.Add(Me.Lk2Source)
        Me.PanelLink2.Controls.Add(Me.LK2ErrorSignal)
        Me.PanelLink2.Controls.Add(Me.Label36)
        Me.PanelLink2.Controls.Add(Me.Label37)
        Me.PanelLink2.Controls.Add(Me.LK2HighRange)
        Me.PanelLink2.Controls.Add(Me.Label39)
        Me.PanelLink2.Controls.Add(Me.Label41)
        Me.PanelLink2.Controls.Add(Me.LK2LowRange)
        Me.PanelLink2.Controls.Add(Me.Label38)
        Me.PanelOffset.Controls.Add(Me.Label64)
        Me.PanelOffset.Controls.Add(Me.Label63)
        Me.PanelOffset.Controls.Add(Me.TemperatureOffset)
        Me.PanelOffset.Controls.Add(Me.HumidityOffset)
        Me.PanelOffset.Controls.Add(Me.Label12)
        Me.PanelCalibration.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelAutoCal)
        Me.Controls.Add(Me.PanelCorrectRH)
        Me.Controls.Add(Me.CH1_Panel)
        Me.Controls.Add(Me.CH1_Out_Panel)
        Me.Controls.Add(Me.Ch2_out_panel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PanelTag)
        Me.Controls.Add(Me.Panel_sensor_data)
        Me.Controls.Add(Me.TextBoxType)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelOffset)
        Me.Controls.Add(Me.PanelCalibration)
        Me.Controls.Add(Me.NumericUpDownPreset_Ta)
        Me.Controls.Add(Me.NumericUpDownPreset_RH)
        Me.Controls.Add(Me.Preset_Ta)
        Me.Controls.Add(Me.PresetRH)
        Me.ClientSize = New System.Drawing.Size(819, 763)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VALNOTRA160"
    End Sub

End Class
