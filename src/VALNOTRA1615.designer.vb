Partial Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1615))
        Me.Panel_USB_Connected_Data = New System.Windows.Forms.Panel()
        Me.PanelLiveData = New System.Windows.Forms.Panel()
        Me.lblSlidewireWarning = New System.Windows.Forms.Label()
        Me.lblSensorB = New System.Windows.Forms.Label()
        Me.lblLoopOff = New System.Windows.Forms.Label()
        Me.lblSensorWireError = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtLoopAdcError = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.SensorB = New System.Windows.Forms.TextBox()
        Me.SensorA = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.mA_value = New System.Windows.Forms.TextBox()
        Me.Percent_out_value = New System.Windows.Forms.TextBox()
        Me.PV_value = New System.Windows.Forms.TextBox()
        Me.ambient_value = New System.Windows.Forms.TextBox()
        Me.ProfileIn = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Setpoint = New System.Windows.Forms.NumericUpDown()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.PanelSensorConfig = New System.Windows.Forms.Panel()
        Me.ButtonSensorAHigh = New System.Windows.Forms.Button()
        Me.buttonSensorALow = New System.Windows.Forms.Button()
        Me.SensorA_Fail = New System.Windows.Forms.NumericUpDown()
        Me.Panel_sensor_b = New System.Windows.Forms.Panel()
        Me.butSenBBurnLow = New System.Windows.Forms.Button()
        Me.butSenBBurnHigh = New System.Windows.Forms.Button()
        Me.lblSenBFail = New System.Windows.Forms.Label()
        Me.SensorB_fail = New System.Windows.Forms.NumericUpDown()
        Me.SensorOffset_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblSenBOffset = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.SensorAFailLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelSensorSelect = New System.Windows.Forms.Panel()
        Me.ConnectionDiagramButton = New System.Windows.Forms.Button()
        Me.CboSelectSensor = New System.Windows.Forms.ComboBox()
        Me.Panel_TC_Select = New System.Windows.Forms.Panel()
        Me.Select_TC_Type = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FixedCJ_value = New System.Windows.Forms.NumericUpDown()
        Me.cboTC = New System.Windows.Forms.ComboBox()
        Me.RadioButtonCJFixed = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCJAuto = New System.Windows.Forms.RadioButton()
        Me.Panel_Res_wires = New System.Windows.Forms.Panel()
        Me.RadioButton4Wire = New System.Windows.Forms.RadioButton()
        Me.RadioButton3Wire = New System.Windows.Forms.RadioButton()
        Me.RadioButton2Wire = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel_RTD_Ohms_Select = New System.Windows.Forms.Panel()
        Me.Select_RTD_Type = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboRTD = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblSensor_Range = New System.Windows.Forms.ListView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ProcessScaling = New System.Windows.Forms.TabPage()
        Me.PanelProfile = New System.Windows.Forms.Panel()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Lbl_Profile_out_Range = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ScalieProfileOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOn = New System.Windows.Forms.RadioButton()
        Me.ScaleOff = New System.Windows.Forms.RadioButton()
        Me.Lbl_Profile_in_Range = New System.Windows.Forms.Label()
        Me.lblInfoProcessUnits = New System.Windows.Forms.Label()
        Me.LblInfoProcessRange = New System.Windows.Forms.Label()
        Me.PanelScaling = New System.Windows.Forms.Panel()
        Me.lblOhmsNote = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ProfileInHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileInLo = New System.Windows.Forms.NumericUpDown()
        Me.LblProfileInUnits = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lblPVUnits = New System.Windows.Forms.Label()
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblsensorrange_profile = New System.Windows.Forms.Label()
        Me.CboPVUnits = New System.Windows.Forms.ComboBox()
        Me.DataGridChannel = New System.Windows.Forms.DataGridView()
        Me.PanelTempWizard = New System.Windows.Forms.Panel()
        Me.DegC2DegRunit = New System.Windows.Forms.Button()
        Me.DegC2DegFunits = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DegC2K = New System.Windows.Forms.Button()
        Me.DegC2DegR = New System.Windows.Forms.Button()
        Me.DegC2DegF = New System.Windows.Forms.Button()
        Me.LblTempWizard = New System.Windows.Forms.Label()
        Me.DegC2DegC = New System.Windows.Forms.Button()
        Me.Output = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel_Loop_output = New System.Windows.Forms.Panel()
        Me.Panel_Loop_Range = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.MinLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MaxLoopCurrent = New System.Windows.Forms.NumericUpDown()
        Me.Panel_Loop_Preset = New System.Windows.Forms.Panel()
        Me.PresetOutputValue = New System.Windows.Forms.NumericUpDown()
        Me.PresetOutputcheckBox = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextboxTag = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PVLow = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PVHigh = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPV_Out_Range_Units = New System.Windows.Forms.Label()
        Me.Diagnostics = New System.Windows.Forms.TabPage()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.SaveAllDataToPC = New System.Windows.Forms.Button()
        Me.LblCalDate = New System.Windows.Forms.TextBox()
        Me.ButtonResetCalDate = New System.Windows.Forms.Button()
        Me.ButtonResetOperationData = New System.Windows.Forms.Button()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtCalBy = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtCalCertNumber = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.lblHistoryUnits = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TxtMaxPV = New System.Windows.Forms.TextBox()
        Me.TxtMinPV = New System.Windows.Forms.TextBox()
        Me.TxtOperationTime = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TxtTotalOperationTime = New System.Windows.Forms.TextBox()
        Me.ButtonReadHistory = New System.Windows.Forms.Button()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.DataLog = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.CboDataLogRate = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ClearLoggedData = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.ButtonReadLog = New System.Windows.Forms.Button()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ResetCal = New System.Windows.Forms.Button()
        Me.LoadCal = New System.Windows.Forms.Button()
        Me.SaveCal = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lbl_raw_TC_mV = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbl_raw_sw = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.lbl_raw_ohms = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lbl_raw_mV = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCalSample_1 = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset0_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_0_5mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal20_0mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4_0mA_1 = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TxtCal1000mV_B = New System.Windows.Forms.TextBox()
        Me.TxtCal1000mV_A = New System.Windows.Forms.TextBox()
        Me.ButtonCal1000mV = New System.Windows.Forms.Button()
        Me.txtCal_200mV_B = New System.Windows.Forms.TextBox()
        Me.txtcal_0mV_B = New System.Windows.Forms.TextBox()
        Me.ButtonCal0mV = New System.Windows.Forms.Button()
        Me.txtCal0m_A = New System.Windows.Forms.TextBox()
        Me.textCal200mV_A = New System.Windows.Forms.TextBox()
        Me.ButtonCal200mV = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.textCal10000R = New System.Windows.Forms.TextBox()
        Me.textCal2000R = New System.Windows.Forms.TextBox()
        Me.textCal500R = New System.Windows.Forms.TextBox()
        Me.textCal50R = New System.Windows.Forms.TextBox()
        Me.ButtonCal10000R = New System.Windows.Forms.Button()
        Me.ButtonCal2000R = New System.Windows.Forms.Button()
        Me.ButtonCal500R = New System.Windows.Forms.Button()
        Me.ButtonCal50R = New System.Windows.Forms.Button()
        Me.ButtonCalmV = New System.Windows.Forms.Button()
        Me.ButtonCalResistance = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadLiveData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonPlusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.lblAutoReadSeconds = New System.Windows.Forms.ToolStripLabel()
        Me.ButtonMiniusSeconds = New System.Windows.Forms.ToolStripButton()
        Me.ButtonAutoRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ReadRefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.DataSet2 = New System.Data.DataSet()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBoxNamur43 = New System.Windows.Forms.CheckBox()
        Me.Panel_USB_Connected_Data.SuspendLayout()
        Me.PanelLiveData.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.Setpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensorConfig.SuspendLayout()
        CType(Me.SensorA_Fail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_sensor_b.SuspendLayout()
        CType(Me.SensorB_fail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSensorSelect.SuspendLayout()
        Me.Panel_TC_Select.SuspendLayout()
        CType(Me.FixedCJ_value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Res_wires.SuspendLayout()
        Me.Panel_RTD_Ohms_Select.SuspendLayout()
        Me.ProcessScaling.SuspendLayout()
        Me.PanelProfile.SuspendLayout()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PanelScaling.SuspendLayout()
        CType(Me.ProfileInHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileInLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTempWizard.SuspendLayout()
        Me.Output.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel_Loop_output.SuspendLayout()
        Me.Panel_Loop_Range.SuspendLayout()
        CType(Me.MinLoopCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxLoopCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Loop_Preset.SuspendLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Diagnostics.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.DataLog.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_USB_Connected_Data
        '
        Me.Panel_USB_Connected_Data.BackColor = System.Drawing.Color.White
        Me.Panel_USB_Connected_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_USB_Connected_Data.Controls.Add(Me.PanelLiveData)
        Me.Panel_USB_Connected_Data.Location = New System.Drawing.Point(5, 297)
        Me.Panel_USB_Connected_Data.Name = "Panel_USB_Connected_Data"
        Me.Panel_USB_Connected_Data.Size = New System.Drawing.Size(946, 158)
        Me.Panel_USB_Connected_Data.TabIndex = 294
        '
        'PanelLiveData
        '
        Me.PanelLiveData.BackColor = System.Drawing.Color.White
        Me.PanelLiveData.Controls.Add(Me.lblSlidewireWarning)
        Me.PanelLiveData.Controls.Add(Me.lblSensorB)
        Me.PanelLiveData.Controls.Add(Me.lblLoopOff)
        Me.PanelLiveData.Controls.Add(Me.lblSensorWireError)
        Me.PanelLiveData.Controls.Add(Me.Label80)
        Me.PanelLiveData.Controls.Add(Me.txtLoopAdcError)
        Me.PanelLiveData.Controls.Add(Me.Label77)
        Me.PanelLiveData.Controls.Add(Me.Label78)
        Me.PanelLiveData.Controls.Add(Me.SensorB)
        Me.PanelLiveData.Controls.Add(Me.SensorA)
        Me.PanelLiveData.Controls.Add(Me.Label44)
        Me.PanelLiveData.Controls.Add(Me.Label43)
        Me.PanelLiveData.Controls.Add(Me.Label42)
        Me.PanelLiveData.Controls.Add(Me.Label40)
        Me.PanelLiveData.Controls.Add(Me.mA_value)
        Me.PanelLiveData.Controls.Add(Me.Percent_out_value)
        Me.PanelLiveData.Controls.Add(Me.PV_value)
        Me.PanelLiveData.Controls.Add(Me.ambient_value)
        Me.PanelLiveData.Controls.Add(Me.ProfileIn)
        Me.PanelLiveData.Controls.Add(Me.Label36)
        Me.PanelLiveData.Controls.Add(Me.Label15)
        Me.PanelLiveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelLiveData.Location = New System.Drawing.Point(-1, 3)
        Me.PanelLiveData.Name = "PanelLiveData"
        Me.PanelLiveData.Size = New System.Drawing.Size(938, 154)
        Me.PanelLiveData.TabIndex = 1
        '
        'lblSlidewireWarning
        '
        Me.lblSlidewireWarning.AutoSize = True
        Me.lblSlidewireWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlidewireWarning.Location = New System.Drawing.Point(8, 136)
        Me.lblSlidewireWarning.Name = "lblSlidewireWarning"
        Me.lblSlidewireWarning.Size = New System.Drawing.Size(780, 15)
        Me.lblSlidewireWarning.TabIndex = 371
        Me.lblSlidewireWarning.Text = "* No wiper wire brake detect for values above 2 k ohms. If required, shunt slidew" & _
    "ire with 1 k ohm resistor. Burn out limited to (4 to 20) mA range." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblSlidewireWarning.Visible = False
        '
        'lblSensorB
        '
        Me.lblSensorB.AutoSize = True
        Me.lblSensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorB.Location = New System.Drawing.Point(26, 48)
        Me.lblSensorB.Name = "lblSensorB"
        Me.lblSensorB.Size = New System.Drawing.Size(75, 16)
        Me.lblSensorB.TabIndex = 368
        Me.lblSensorB.Text = "Sensor B:"
        '
        'lblLoopOff
        '
        Me.lblLoopOff.BackColor = System.Drawing.Color.Transparent
        Me.lblLoopOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoopOff.Location = New System.Drawing.Point(604, 66)
        Me.lblLoopOff.Name = "lblLoopOff"
        Me.lblLoopOff.Size = New System.Drawing.Size(310, 22)
        Me.lblLoopOff.TabIndex = 367
        '
        'lblSensorWireError
        '
        Me.lblSensorWireError.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSensorWireError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensorWireError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorWireError.ForeColor = System.Drawing.Color.Black
        Me.lblSensorWireError.Location = New System.Drawing.Point(152, 114)
        Me.lblSensorWireError.Name = "lblSensorWireError"
        Me.lblSensorWireError.ReadOnly = True
        Me.lblSensorWireError.Size = New System.Drawing.Size(394, 22)
        Me.lblSensorWireError.TabIndex = 358
        Me.lblSensorWireError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(552, 116)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(101, 20)
        Me.Label80.TabIndex = 360
        Me.Label80.Text = "Loop Status:"
        '
        'txtLoopAdcError
        '
        Me.txtLoopAdcError.BackColor = System.Drawing.Color.AliceBlue
        Me.txtLoopAdcError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoopAdcError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoopAdcError.ForeColor = System.Drawing.Color.Black
        Me.txtLoopAdcError.Location = New System.Drawing.Point(654, 114)
        Me.txtLoopAdcError.Name = "txtLoopAdcError"
        Me.txtLoopAdcError.ReadOnly = True
        Me.txtLoopAdcError.Size = New System.Drawing.Size(260, 22)
        Me.txtLoopAdcError.TabIndex = 361
        Me.txtLoopAdcError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(6, 116)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(145, 20)
        Me.Label77.TabIndex = 357
        Me.Label77.Text = "Sensor Wire Status:"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(8, 93)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(280, 20)
        Me.Label78.TabIndex = 359
        Me.Label78.Text = "(No sensor wire error check in mV mode)"
        '
        'SensorB
        '
        Me.SensorB.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB.ForeColor = System.Drawing.Color.Blue
        Me.SensorB.Location = New System.Drawing.Point(29, 66)
        Me.SensorB.Name = "SensorB"
        Me.SensorB.ReadOnly = True
        Me.SensorB.Size = New System.Drawing.Size(136, 22)
        Me.SensorB.TabIndex = 268
        Me.SensorB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SensorA
        '
        Me.SensorA.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA.ForeColor = System.Drawing.Color.Blue
        Me.SensorA.Location = New System.Drawing.Point(29, 21)
        Me.SensorA.Name = "SensorA"
        Me.SensorA.ReadOnly = True
        Me.SensorA.Size = New System.Drawing.Size(136, 22)
        Me.SensorA.TabIndex = 267
        Me.SensorA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(435, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 16)
        Me.Label44.TabIndex = 266
        Me.Label44.Text = "Loop Output %:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(227, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(164, 16)
        Me.Label43.TabIndex = 265
        Me.Label43.Text = "Process Variable (Pv):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(26, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(75, 16)
        Me.Label42.TabIndex = 264
        Me.Label42.Text = "Sensor A:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(435, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 16)
        Me.Label40.TabIndex = 262
        Me.Label40.Text = "Loop mA:"
        '
        'mA_value
        '
        Me.mA_value.BackColor = System.Drawing.Color.AliceBlue
        Me.mA_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_value.ForeColor = System.Drawing.Color.Green
        Me.mA_value.Location = New System.Drawing.Point(438, 66)
        Me.mA_value.Name = "mA_value"
        Me.mA_value.ReadOnly = True
        Me.mA_value.Size = New System.Drawing.Size(143, 22)
        Me.mA_value.TabIndex = 261
        Me.mA_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Percent_out_value
        '
        Me.Percent_out_value.BackColor = System.Drawing.Color.AliceBlue
        Me.Percent_out_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Percent_out_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Percent_out_value.ForeColor = System.Drawing.Color.Green
        Me.Percent_out_value.Location = New System.Drawing.Point(438, 21)
        Me.Percent_out_value.Name = "Percent_out_value"
        Me.Percent_out_value.ReadOnly = True
        Me.Percent_out_value.Size = New System.Drawing.Size(143, 22)
        Me.Percent_out_value.TabIndex = 260
        Me.Percent_out_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PV_value
        '
        Me.PV_value.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_value.ForeColor = System.Drawing.Color.Red
        Me.PV_value.Location = New System.Drawing.Point(230, 66)
        Me.PV_value.Name = "PV_value"
        Me.PV_value.ReadOnly = True
        Me.PV_value.Size = New System.Drawing.Size(143, 22)
        Me.PV_value.TabIndex = 258
        Me.PV_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ambient_value
        '
        Me.ambient_value.BackColor = System.Drawing.Color.AliceBlue
        Me.ambient_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ambient_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ambient_value.ForeColor = System.Drawing.Color.Black
        Me.ambient_value.Location = New System.Drawing.Point(646, 21)
        Me.ambient_value.Name = "ambient_value"
        Me.ambient_value.ReadOnly = True
        Me.ambient_value.Size = New System.Drawing.Size(138, 22)
        Me.ambient_value.TabIndex = 257
        Me.ambient_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProfileIn
        '
        Me.ProfileIn.BackColor = System.Drawing.Color.AliceBlue
        Me.ProfileIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileIn.ForeColor = System.Drawing.Color.Blue
        Me.ProfileIn.Location = New System.Drawing.Point(230, 21)
        Me.ProfileIn.Name = "ProfileIn"
        Me.ProfileIn.ReadOnly = True
        Me.ProfileIn.Size = New System.Drawing.Size(143, 22)
        Me.ProfileIn.TabIndex = 256
        Me.ProfileIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(644, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 16)
        Me.Label36.TabIndex = 255
        Me.Label36.Text = "Cold Junction (Sv):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(227, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 16)
        Me.Label15.TabIndex = 254
        Me.Label15.Text = "Pre Process:"
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl.Controls.Add(Me.Sensor)
        Me.TabControl.Controls.Add(Me.ProcessScaling)
        Me.TabControl.Controls.Add(Me.Output)
        Me.TabControl.Controls.Add(Me.Diagnostics)
        Me.TabControl.Controls.Add(Me.DataLog)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabControl.Location = New System.Drawing.Point(1, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(954, 261)
        Me.TabControl.TabIndex = 293
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sensor.Controls.Add(Me.Panel1)
        Me.Sensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 28)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(946, 229)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Sensor"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.PanelSensorConfig)
        Me.Panel1.Controls.Add(Me.PanelSensorSelect)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 210)
        Me.Panel1.TabIndex = 317
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label61)
        Me.Panel12.Controls.Add(Me.Label58)
        Me.Panel12.Controls.Add(Me.Setpoint)
        Me.Panel12.Controls.Add(Me.PresetInput)
        Me.Panel12.Location = New System.Drawing.Point(6, 172)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(916, 32)
        Me.Panel12.TabIndex = 337
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(3, 8)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 16)
        Me.Label61.TabIndex = 336
        Me.Label61.Text = "Sensor Preset:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(136, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(121, 16)
        Me.Label58.TabIndex = 330
        Me.Label58.Text = "Setpoint (Eng Unit):"
        '
        'Setpoint
        '
        Me.Setpoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Setpoint.DecimalPlaces = 2
        Me.Setpoint.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setpoint.ForeColor = System.Drawing.Color.Blue
        Me.Setpoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Setpoint.Location = New System.Drawing.Point(257, 6)
        Me.Setpoint.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.Setpoint.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.Setpoint.Name = "Setpoint"
        Me.Setpoint.Size = New System.Drawing.Size(153, 22)
        Me.Setpoint.TabIndex = 265
        Me.Setpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(440, 7)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PanelSensorConfig
        '
        Me.PanelSensorConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelSensorConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSensorConfig.Controls.Add(Me.ButtonSensorAHigh)
        Me.PanelSensorConfig.Controls.Add(Me.buttonSensorALow)
        Me.PanelSensorConfig.Controls.Add(Me.SensorA_Fail)
        Me.PanelSensorConfig.Controls.Add(Me.Panel_sensor_b)
        Me.PanelSensorConfig.Controls.Add(Me.SensorOffset)
        Me.PanelSensorConfig.Controls.Add(Me.SensorAFailLabel)
        Me.PanelSensorConfig.Controls.Add(Me.Label6)
        Me.PanelSensorConfig.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSensorConfig.Location = New System.Drawing.Point(6, 121)
        Me.PanelSensorConfig.Name = "PanelSensorConfig"
        Me.PanelSensorConfig.Size = New System.Drawing.Size(916, 45)
        Me.PanelSensorConfig.TabIndex = 335
        '
        'ButtonSensorAHigh
        '
        Me.ButtonSensorAHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSensorAHigh.Location = New System.Drawing.Point(370, 19)
        Me.ButtonSensorAHigh.Name = "ButtonSensorAHigh"
        Me.ButtonSensorAHigh.Size = New System.Drawing.Size(40, 23)
        Me.ButtonSensorAHigh.TabIndex = 343
        Me.ButtonSensorAHigh.Text = "High"
        Me.ButtonSensorAHigh.UseVisualStyleBackColor = True
        '
        'buttonSensorALow
        '
        Me.buttonSensorALow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSensorALow.Location = New System.Drawing.Point(324, 18)
        Me.buttonSensorALow.Name = "buttonSensorALow"
        Me.buttonSensorALow.Size = New System.Drawing.Size(40, 24)
        Me.buttonSensorALow.TabIndex = 342
        Me.buttonSensorALow.Text = "Low"
        Me.buttonSensorALow.UseVisualStyleBackColor = True
        '
        'SensorA_Fail
        '
        Me.SensorA_Fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA_Fail.DecimalPlaces = 2
        Me.SensorA_Fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA_Fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorA_Fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorA_Fail.Location = New System.Drawing.Point(207, 19)
        Me.SensorA_Fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorA_Fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorA_Fail.Name = "SensorA_Fail"
        Me.SensorA_Fail.Size = New System.Drawing.Size(103, 22)
        Me.SensorA_Fail.TabIndex = 341
        Me.SensorA_Fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorA_Fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'Panel_sensor_b
        '
        Me.Panel_sensor_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnLow)
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnHigh)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBFail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorB_fail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorOffset_2)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBOffset)
        Me.Panel_sensor_b.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_sensor_b.Location = New System.Drawing.Point(426, 0)
        Me.Panel_sensor_b.Name = "Panel_sensor_b"
        Me.Panel_sensor_b.Size = New System.Drawing.Size(485, 44)
        Me.Panel_sensor_b.TabIndex = 340
        '
        'butSenBBurnLow
        '
        Me.butSenBBurnLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnLow.Location = New System.Drawing.Point(219, 15)
        Me.butSenBBurnLow.Name = "butSenBBurnLow"
        Me.butSenBBurnLow.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnLow.TabIndex = 347
        Me.butSenBBurnLow.Text = "Low"
        Me.butSenBBurnLow.UseVisualStyleBackColor = True
        '
        'butSenBBurnHigh
        '
        Me.butSenBBurnHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnHigh.Location = New System.Drawing.Point(261, 15)
        Me.butSenBBurnHigh.Name = "butSenBBurnHigh"
        Me.butSenBBurnHigh.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnHigh.TabIndex = 346
        Me.butSenBBurnHigh.Text = "High"
        Me.butSenBBurnHigh.UseVisualStyleBackColor = True
        '
        'lblSenBFail
        '
        Me.lblSenBFail.AutoSize = True
        Me.lblSenBFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenBFail.ForeColor = System.Drawing.Color.Black
        Me.lblSenBFail.Location = New System.Drawing.Point(242, 0)
        Me.lblSenBFail.Name = "lblSenBFail"
        Me.lblSenBFail.Size = New System.Drawing.Size(203, 16)
        Me.lblSenBFail.TabIndex = 342
        Me.lblSenBFail.Text = "Sensor B Burnout (Eng Unit):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SensorB_fail
        '
        Me.SensorB_fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB_fail.DecimalPlaces = 2
        Me.SensorB_fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB_fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorB_fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorB_fail.Location = New System.Drawing.Point(310, 16)
        Me.SensorB_fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorB_fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorB_fail.Name = "SensorB_fail"
        Me.SensorB_fail.Size = New System.Drawing.Size(135, 22)
        Me.SensorB_fail.TabIndex = 342
        Me.SensorB_fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorB_fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'SensorOffset_2
        '
        Me.SensorOffset_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset_2.DecimalPlaces = 2
        Me.SensorOffset_2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.SensorOffset_2.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffset_2.Location = New System.Drawing.Point(14, 19)
        Me.SensorOffset_2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SensorOffset_2.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.SensorOffset_2.Name = "SensorOffset_2"
        Me.SensorOffset_2.Size = New System.Drawing.Size(137, 22)
        Me.SensorOffset_2.TabIndex = 322
        Me.SensorOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSenBOffset
        '
        Me.lblSenBOffset.AutoSize = True
        Me.lblSenBOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenBOffset.ForeColor = System.Drawing.Color.Black
        Me.lblSenBOffset.Location = New System.Drawing.Point(13, 0)
        Me.lblSenBOffset.Name = "lblSenBOffset"
        Me.lblSenBOffset.Size = New System.Drawing.Size(191, 16)
        Me.lblSenBOffset.TabIndex = 284
        Me.lblSenBOffset.Text = "Sensor B Offset (Eng Unit):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SensorOffset
        '
        Me.SensorOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.SensorOffset.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffset.Location = New System.Drawing.Point(6, 19)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(137, 22)
        Me.SensorOffset.TabIndex = 322
        Me.SensorOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SensorAFailLabel
        '
        Me.SensorAFailLabel.AutoSize = True
        Me.SensorAFailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorAFailLabel.ForeColor = System.Drawing.Color.Black
        Me.SensorAFailLabel.Location = New System.Drawing.Point(204, 0)
        Me.SensorAFailLabel.Name = "SensorAFailLabel"
        Me.SensorAFailLabel.Size = New System.Drawing.Size(203, 16)
        Me.SensorAFailLabel.TabIndex = 323
        Me.SensorAFailLabel.Text = "Sensor A Burnout (Eng Unit):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(191, 16)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "Sensor A Offset (Eng Unit):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PanelSensorSelect
        '
        Me.PanelSensorSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelSensorSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSensorSelect.Controls.Add(Me.ConnectionDiagramButton)
        Me.PanelSensorSelect.Controls.Add(Me.CboSelectSensor)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_TC_Select)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_Res_wires)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_RTD_Ohms_Select)
        Me.PanelSensorSelect.Controls.Add(Me.Label20)
        Me.PanelSensorSelect.Controls.Add(Me.lblSensor_Range)
        Me.PanelSensorSelect.Controls.Add(Me.Label18)
        Me.PanelSensorSelect.Location = New System.Drawing.Point(6, 6)
        Me.PanelSensorSelect.Name = "PanelSensorSelect"
        Me.PanelSensorSelect.Size = New System.Drawing.Size(916, 109)
        Me.PanelSensorSelect.TabIndex = 338
        '
        'ConnectionDiagramButton
        '
        Me.ConnectionDiagramButton.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionDiagramButton.Location = New System.Drawing.Point(327, 10)
        Me.ConnectionDiagramButton.Name = "ConnectionDiagramButton"
        Me.ConnectionDiagramButton.Size = New System.Drawing.Size(80, 55)
        Me.ConnectionDiagramButton.TabIndex = 339
        Me.ConnectionDiagramButton.Text = "Connection Diagram"
        Me.ConnectionDiagramButton.UseVisualStyleBackColor = True
        '
        'CboSelectSensor
        '
        Me.CboSelectSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSelectSensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectSensor.FormattingEnabled = True
        Me.CboSelectSensor.Items.AddRange(New Object() {"Ohms", "Slide Wire", "Single mV  (mV_A)", "Single Thermocouple (Tc_A)", "Single RTD (Rtd_A)", "Dual mV (Average)", "Dual mV (mV_A  + mV_B)", "Dual mV (mV_A  -  mV_B)", "Dual mV (Highest mV_A or mV_B)", "Dual mV (Lowest mV_A or mV_B)", "Dual Thermocouple with Redundance", "Dual Thermocouple  Average", "Dual Thermocouple (Tc_A + Tc_B)", "Dual Thermocouple (Tc_A - Tc_B)", "Dual Thermocouple (Highest Tc_A or Tc_B)", "Dual Thermocouple (Lowest Tc_A or Tc_B)", "Dual RTD Average", "Dual RTD (RTD_A + RTD_B)", "Dual RTD (RTD_A - RTD_B)", "Dual RTD (Highest RTD_A or RTD_B)", "Dual RTD (Lowest RTD_A or RTD_B)"})
        Me.CboSelectSensor.Location = New System.Drawing.Point(6, 21)
        Me.CboSelectSensor.Name = "CboSelectSensor"
        Me.CboSelectSensor.Size = New System.Drawing.Size(312, 24)
        Me.CboSelectSensor.TabIndex = 330
        '
        'Panel_TC_Select
        '
        Me.Panel_TC_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_TC_Select.Controls.Add(Me.Select_TC_Type)
        Me.Panel_TC_Select.Controls.Add(Me.Label24)
        Me.Panel_TC_Select.Controls.Add(Me.Label8)
        Me.Panel_TC_Select.Controls.Add(Me.FixedCJ_value)
        Me.Panel_TC_Select.Controls.Add(Me.cboTC)
        Me.Panel_TC_Select.Controls.Add(Me.RadioButtonCJFixed)
        Me.Panel_TC_Select.Controls.Add(Me.RadioButtonCJAuto)
        Me.Panel_TC_Select.Location = New System.Drawing.Point(658, 3)
        Me.Panel_TC_Select.Name = "Panel_TC_Select"
        Me.Panel_TC_Select.Size = New System.Drawing.Size(253, 97)
        Me.Panel_TC_Select.TabIndex = 325
        '
        'Select_TC_Type
        '
        Me.Select_TC_Type.AutoSize = True
        Me.Select_TC_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_TC_Type.ForeColor = System.Drawing.Color.Black
        Me.Select_TC_Type.Location = New System.Drawing.Point(13, 27)
        Me.Select_TC_Type.Name = "Select_TC_Type"
        Me.Select_TC_Type.Size = New System.Drawing.Size(65, 20)
        Me.Select_TC_Type.TabIndex = 338
        Me.Select_TC_Type.Text = "Select"
        Me.Select_TC_Type.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(10, 73)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 16)
        Me.Label24.TabIndex = 335
        Me.Label24.Text = "CJ:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 16)
        Me.Label8.TabIndex = 334
        Me.Label8.Text = "Thermocouple Options:"
        '
        'FixedCJ_value
        '
        Me.FixedCJ_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FixedCJ_value.DecimalPlaces = 1
        Me.FixedCJ_value.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FixedCJ_value.ForeColor = System.Drawing.Color.Blue
        Me.FixedCJ_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FixedCJ_value.Location = New System.Drawing.Point(172, 71)
        Me.FixedCJ_value.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.FixedCJ_value.Minimum = New Decimal(New Integer() {45, 0, 0, -2147483648})
        Me.FixedCJ_value.Name = "FixedCJ_value"
        Me.FixedCJ_value.Size = New System.Drawing.Size(72, 22)
        Me.FixedCJ_value.TabIndex = 334
        Me.FixedCJ_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTC
        '
        Me.cboTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTC.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTC.FormattingEnabled = True
        Me.cboTC.Items.AddRange(New Object() {"TC Type_K", "TC Type_J", "TC Type_N", "TC Type_E", "TC Type_T", "TC Type_R", "TC Type_S", "TC Type_L", "TC Type_U", "TC Type_B", "TC Type_C", "TC Type_D", "TC Type_G", "TC Library"})
        Me.cboTC.Location = New System.Drawing.Point(109, 25)
        Me.cboTC.Name = "cboTC"
        Me.cboTC.Size = New System.Drawing.Size(135, 24)
        Me.cboTC.TabIndex = 218
        '
        'RadioButtonCJFixed
        '
        Me.RadioButtonCJFixed.AutoSize = True
        Me.RadioButtonCJFixed.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCJFixed.Location = New System.Drawing.Point(106, 71)
        Me.RadioButtonCJFixed.Name = "RadioButtonCJFixed"
        Me.RadioButtonCJFixed.Size = New System.Drawing.Size(60, 20)
        Me.RadioButtonCJFixed.TabIndex = 333
        Me.RadioButtonCJFixed.TabStop = True
        Me.RadioButtonCJFixed.Text = "Fixed"
        Me.RadioButtonCJFixed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonCJFixed.UseVisualStyleBackColor = True
        '
        'RadioButtonCJAuto
        '
        Me.RadioButtonCJAuto.AutoSize = True
        Me.RadioButtonCJAuto.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCJAuto.Location = New System.Drawing.Point(43, 71)
        Me.RadioButtonCJAuto.Name = "RadioButtonCJAuto"
        Me.RadioButtonCJAuto.Size = New System.Drawing.Size(57, 20)
        Me.RadioButtonCJAuto.TabIndex = 332
        Me.RadioButtonCJAuto.TabStop = True
        Me.RadioButtonCJAuto.Text = "Auto"
        Me.RadioButtonCJAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonCJAuto.UseVisualStyleBackColor = True
        '
        'Panel_Res_wires
        '
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton4Wire)
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton3Wire)
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton2Wire)
        Me.Panel_Res_wires.Controls.Add(Me.Label23)
        Me.Panel_Res_wires.Location = New System.Drawing.Point(413, 67)
        Me.Panel_Res_wires.Name = "Panel_Res_wires"
        Me.Panel_Res_wires.Size = New System.Drawing.Size(211, 33)
        Me.Panel_Res_wires.TabIndex = 338
        '
        'RadioButton4Wire
        '
        Me.RadioButton4Wire.AutoSize = True
        Me.RadioButton4Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4Wire.Location = New System.Drawing.Point(146, 7)
        Me.RadioButton4Wire.Name = "RadioButton4Wire"
        Me.RadioButton4Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton4Wire.TabIndex = 1
        Me.RadioButton4Wire.TabStop = True
        Me.RadioButton4Wire.Text = "4"
        Me.RadioButton4Wire.UseVisualStyleBackColor = True
        '
        'RadioButton3Wire
        '
        Me.RadioButton3Wire.AutoSize = True
        Me.RadioButton3Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3Wire.Location = New System.Drawing.Point(106, 7)
        Me.RadioButton3Wire.Name = "RadioButton3Wire"
        Me.RadioButton3Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton3Wire.TabIndex = 0
        Me.RadioButton3Wire.TabStop = True
        Me.RadioButton3Wire.Text = "3"
        Me.RadioButton3Wire.UseVisualStyleBackColor = True
        '
        'RadioButton2Wire
        '
        Me.RadioButton2Wire.AutoSize = True
        Me.RadioButton2Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2Wire.Location = New System.Drawing.Point(66, 7)
        Me.RadioButton2Wire.Name = "RadioButton2Wire"
        Me.RadioButton2Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton2Wire.TabIndex = 233
        Me.RadioButton2Wire.TabStop = True
        Me.RadioButton2Wire.Text = "2"
        Me.RadioButton2Wire.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 16)
        Me.Label23.TabIndex = 329
        Me.Label23.Text = "Leads:"
        '
        'Panel_RTD_Ohms_Select
        '
        Me.Panel_RTD_Ohms_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.Select_RTD_Type)
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.Label13)
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.cboRTD)
        Me.Panel_RTD_Ohms_Select.Location = New System.Drawing.Point(413, 3)
        Me.Panel_RTD_Ohms_Select.Name = "Panel_RTD_Ohms_Select"
        Me.Panel_RTD_Ohms_Select.Size = New System.Drawing.Size(211, 58)
        Me.Panel_RTD_Ohms_Select.TabIndex = 330
        '
        'Select_RTD_Type
        '
        Me.Select_RTD_Type.AutoSize = True
        Me.Select_RTD_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_RTD_Type.ForeColor = System.Drawing.Color.Black
        Me.Select_RTD_Type.Location = New System.Drawing.Point(6, 25)
        Me.Select_RTD_Type.Name = "Select_RTD_Type"
        Me.Select_RTD_Type.Size = New System.Drawing.Size(65, 20)
        Me.Select_RTD_Type.TabIndex = 337
        Me.Select_RTD_Type.Text = "Select"
        Me.Select_RTD_Type.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(3, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 16)
        Me.Label13.TabIndex = 336
        Me.Label13.Text = "RTD  Options:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cboRTD
        '
        Me.cboRTD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTD.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRTD.FormattingEnabled = True
        Me.cboRTD.Items.AddRange(New Object() {"Rtd PT 100 ", "Rtd PT 500", "Rtd PT 1000", "Rtd NI 100", "Rtd NI 120", "Rtd NI 1000", "Rtd CU 53", "Rtd CU 100", "Rtd CU 1000", "Rtd Library"})
        Me.cboRTD.Location = New System.Drawing.Point(83, 23)
        Me.cboRTD.Name = "cboRTD"
        Me.cboRTD.Size = New System.Drawing.Size(125, 24)
        Me.cboRTD.TabIndex = 217
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(3, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(145, 16)
        Me.Label20.TabIndex = 332
        Me.Label20.Text = "Sensor Range (SV):"
        '
        'lblSensor_Range
        '
        Me.lblSensor_Range.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSensor_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensor_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensor_Range.ForeColor = System.Drawing.Color.Blue
        Me.lblSensor_Range.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lblSensor_Range.Location = New System.Drawing.Point(6, 73)
        Me.lblSensor_Range.Name = "lblSensor_Range"
        Me.lblSensor_Range.Size = New System.Drawing.Size(368, 23)
        Me.lblSensor_Range.TabIndex = 280
        Me.lblSensor_Range.UseCompatibleStateImageBehavior = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(3, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 16)
        Me.Label18.TabIndex = 328
        Me.Label18.Text = "Select Sensor:"
        '
        'ProcessScaling
        '
        Me.ProcessScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ProcessScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessScaling.Controls.Add(Me.PanelProfile)
        Me.ProcessScaling.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessScaling.Location = New System.Drawing.Point(4, 28)
        Me.ProcessScaling.Name = "ProcessScaling"
        Me.ProcessScaling.Size = New System.Drawing.Size(946, 229)
        Me.ProcessScaling.TabIndex = 5
        Me.ProcessScaling.Text = "Process "
        '
        'PanelProfile
        '
        Me.PanelProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelProfile.Controls.Add(Me.PanelSegments)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_out_Range)
        Me.PanelProfile.Controls.Add(Me.Panel2)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_in_Range)
        Me.PanelProfile.Controls.Add(Me.lblInfoProcessUnits)
        Me.PanelProfile.Controls.Add(Me.LblInfoProcessRange)
        Me.PanelProfile.Controls.Add(Me.PanelScaling)
        Me.PanelProfile.Controls.Add(Me.lblsensorrange_profile)
        Me.PanelProfile.Controls.Add(Me.CboPVUnits)
        Me.PanelProfile.Controls.Add(Me.DataGridChannel)
        Me.PanelProfile.Controls.Add(Me.PanelTempWizard)
        Me.PanelProfile.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelProfile.Location = New System.Drawing.Point(3, 3)
        Me.PanelProfile.Name = "PanelProfile"
        Me.PanelProfile.Size = New System.Drawing.Size(929, 226)
        Me.PanelProfile.TabIndex = 325
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.Label26)
        Me.PanelSegments.Location = New System.Drawing.Point(562, 71)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(73, 54)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.Location = New System.Drawing.Point(12, 26)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 21)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 330
        Me.Label26.Text = "Points:"
        '
        'Lbl_Profile_out_Range
        '
        Me.Lbl_Profile_out_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_out_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_out_Range.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Profile_out_Range.Location = New System.Drawing.Point(426, 35)
        Me.Lbl_Profile_out_Range.Name = "Lbl_Profile_out_Range"
        Me.Lbl_Profile_out_Range.Size = New System.Drawing.Size(209, 23)
        Me.Lbl_Profile_out_Range.TabIndex = 346
        Me.Lbl_Profile_out_Range.Text = "(0 to 100)"
        Me.Lbl_Profile_out_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ScalieProfileOn)
        Me.Panel2.Controls.Add(Me.ScaleOn)
        Me.Panel2.Controls.Add(Me.ScaleOff)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(339, 26)
        Me.Panel2.TabIndex = 348
        '
        'ScalieProfileOn
        '
        Me.ScalieProfileOn.AutoSize = True
        Me.ScalieProfileOn.Location = New System.Drawing.Point(134, 3)
        Me.ScalieProfileOn.Name = "ScalieProfileOn"
        Me.ScalieProfileOn.Size = New System.Drawing.Size(65, 20)
        Me.ScalieProfileOn.TabIndex = 2
        Me.ScalieProfileOn.TabStop = True
        Me.ScalieProfileOn.Text = "Profile"
        Me.ScalieProfileOn.UseVisualStyleBackColor = True
        '
        'ScaleOn
        '
        Me.ScaleOn.AutoSize = True
        Me.ScaleOn.Location = New System.Drawing.Point(65, 3)
        Me.ScaleOn.Name = "ScaleOn"
        Me.ScaleOn.Size = New System.Drawing.Size(59, 20)
        Me.ScaleOn.TabIndex = 1
        Me.ScaleOn.TabStop = True
        Me.ScaleOn.Text = "Scale"
        Me.ScaleOn.UseVisualStyleBackColor = True
        '
        'ScaleOff
        '
        Me.ScaleOff.AutoSize = True
        Me.ScaleOff.Location = New System.Drawing.Point(3, 3)
        Me.ScaleOff.Name = "ScaleOff"
        Me.ScaleOff.Size = New System.Drawing.Size(44, 20)
        Me.ScaleOff.TabIndex = 0
        Me.ScaleOff.TabStop = True
        Me.ScaleOff.Text = "Off"
        Me.ScaleOff.UseVisualStyleBackColor = True
        '
        'Lbl_Profile_in_Range
        '
        Me.Lbl_Profile_in_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_in_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_in_Range.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Profile_in_Range.Location = New System.Drawing.Point(107, 35)
        Me.Lbl_Profile_in_Range.Name = "Lbl_Profile_in_Range"
        Me.Lbl_Profile_in_Range.Size = New System.Drawing.Size(237, 23)
        Me.Lbl_Profile_in_Range.TabIndex = 347
        Me.Lbl_Profile_in_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoProcessUnits
        '
        Me.lblInfoProcessUnits.AutoSize = True
        Me.lblInfoProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblInfoProcessUnits.Location = New System.Drawing.Point(378, 10)
        Me.lblInfoProcessUnits.Name = "lblInfoProcessUnits"
        Me.lblInfoProcessUnits.Size = New System.Drawing.Size(108, 16)
        Me.lblInfoProcessUnits.TabIndex = 345
        Me.lblInfoProcessUnits.Text = "Process Units:"
        Me.lblInfoProcessUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInfoProcessRange
        '
        Me.LblInfoProcessRange.AutoSize = True
        Me.LblInfoProcessRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoProcessRange.ForeColor = System.Drawing.Color.Black
        Me.LblInfoProcessRange.Location = New System.Drawing.Point(355, 39)
        Me.LblInfoProcessRange.Name = "LblInfoProcessRange"
        Me.LblInfoProcessRange.Size = New System.Drawing.Size(73, 16)
        Me.LblInfoProcessRange.TabIndex = 344
        Me.LblInfoProcessRange.Text = "Process :"
        Me.LblInfoProcessRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelScaling
        '
        Me.PanelScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelScaling.Controls.Add(Me.lblOhmsNote)
        Me.PanelScaling.Controls.Add(Me.Label27)
        Me.PanelScaling.Controls.Add(Me.Label34)
        Me.PanelScaling.Controls.Add(Me.Label29)
        Me.PanelScaling.Controls.Add(Me.Label30)
        Me.PanelScaling.Controls.Add(Me.ProfileInHi)
        Me.PanelScaling.Controls.Add(Me.ProfileInLo)
        Me.PanelScaling.Controls.Add(Me.LblProfileInUnits)
        Me.PanelScaling.Controls.Add(Me.Panel15)
        Me.PanelScaling.Location = New System.Drawing.Point(5, 61)
        Me.PanelScaling.Name = "PanelScaling"
        Me.PanelScaling.Size = New System.Drawing.Size(551, 90)
        Me.PanelScaling.TabIndex = 342
        '
        'lblOhmsNote
        '
        Me.lblOhmsNote.AutoSize = True
        Me.lblOhmsNote.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhmsNote.Location = New System.Drawing.Point(133, 2)
        Me.lblOhmsNote.Name = "lblOhmsNote"
        Me.lblOhmsNote.Size = New System.Drawing.Size(261, 16)
        Me.lblOhmsNote.TabIndex = 344
        Me.lblOhmsNote.Text = "Minimum measurement ≈ 10 Ohms "
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(139, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 16)
        Me.Label27.TabIndex = 342
        Me.Label27.Text = "Pre Process"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(3, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 16)
        Me.Label34.TabIndex = 341
        Me.Label34.Text = "Two Point Scale:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(106, 16)
        Me.Label29.TabIndex = 335
        Me.Label29.Text = "Low Scale Point:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(5, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 16)
        Me.Label30.TabIndex = 336
        Me.Label30.Text = "High Scale Point:"
        '
        'ProfileInHi
        '
        Me.ProfileInHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInHi.DecimalPlaces = 2
        Me.ProfileInHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInHi.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInHi.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInHi.Location = New System.Drawing.Point(142, 61)
        Me.ProfileInHi.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInHi.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInHi.Name = "ProfileInHi"
        Me.ProfileInHi.Size = New System.Drawing.Size(132, 22)
        Me.ProfileInHi.TabIndex = 340
        Me.ProfileInHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileInHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileInLo
        '
        Me.ProfileInLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInLo.DecimalPlaces = 2
        Me.ProfileInLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInLo.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInLo.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInLo.Location = New System.Drawing.Point(142, 37)
        Me.ProfileInLo.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInLo.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInLo.Name = "ProfileInLo"
        Me.ProfileInLo.Size = New System.Drawing.Size(132, 22)
        Me.ProfileInLo.TabIndex = 339
        Me.ProfileInLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblProfileInUnits
        '
        Me.LblProfileInUnits.AutoSize = True
        Me.LblProfileInUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfileInUnits.ForeColor = System.Drawing.Color.Black
        Me.LblProfileInUnits.Location = New System.Drawing.Point(234, 18)
        Me.LblProfileInUnits.Name = "LblProfileInUnits"
        Me.LblProfileInUnits.Size = New System.Drawing.Size(21, 16)
        Me.LblProfileInUnits.TabIndex = 334
        Me.LblProfileInUnits.Text = "°C"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel15.Controls.Add(Me.lblPVUnits)
        Me.Panel15.Controls.Add(Me.ProfileOutHi)
        Me.Panel15.Controls.Add(Me.ProfileOutLo)
        Me.Panel15.Controls.Add(Me.Label35)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Location = New System.Drawing.Point(280, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(258, 83)
        Me.Panel15.TabIndex = 335
        '
        'lblPVUnits
        '
        Me.lblPVUnits.AutoSize = True
        Me.lblPVUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPVUnits.ForeColor = System.Drawing.Color.Black
        Me.lblPVUnits.Location = New System.Drawing.Point(177, 15)
        Me.lblPVUnits.Name = "lblPVUnits"
        Me.lblPVUnits.Size = New System.Drawing.Size(21, 16)
        Me.lblPVUnits.TabIndex = 345
        Me.lblPVUnits.Text = "°C"
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.DecimalPlaces = 2
        Me.ProfileOutHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutHi.Location = New System.Drawing.Point(65, 58)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(133, 22)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.DecimalPlaces = 2
        Me.ProfileOutLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutLo.Location = New System.Drawing.Point(65, 34)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(133, 22)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(62, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 342
        Me.Label35.Text = "Process Variable"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(17, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 16)
        Me.Label33.TabIndex = 338
        Me.Label33.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(17, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 16)
        Me.Label31.TabIndex = 337
        Me.Label31.Text = "="
        '
        'lblsensorrange_profile
        '
        Me.lblsensorrange_profile.AutoSize = True
        Me.lblsensorrange_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensorrange_profile.ForeColor = System.Drawing.Color.Black
        Me.lblsensorrange_profile.Location = New System.Drawing.Point(5, 39)
        Me.lblsensorrange_profile.Name = "lblsensorrange_profile"
        Me.lblsensorrange_profile.Size = New System.Drawing.Size(97, 16)
        Me.lblsensorrange_profile.TabIndex = 341
        Me.lblsensorrange_profile.Text = "Pre Process:"
        Me.lblsensorrange_profile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboPVUnits
        '
        Me.CboPVUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPVUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboPVUnits.Items.AddRange(New Object() {"", " inH2O", " inHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " ftH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "psi" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "bars" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "Pa" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "kPa" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "torr" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Atmosph           ", "Cuft/min" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "gal/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "L/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " Impgal/min       ", " Cum/h              " & Global.Microsoft.VisualBasic.ChrW(9), "ft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "m/s                   ", "gals/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "MMgal/d            ", " L/s                       ", "ML/d                   ", "Cuft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Cuft/d" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Cum/d               ", " Impgal/h          ", "Impgal/d            ", " Deg C" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Deg F" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Deg R" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Kelvin" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mV" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ohms" & Global.Microsoft.VisualBasic.ChrW(9) & "       " & Global.Microsoft.VisualBasic.ChrW(9), "Hz" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " mA                    ", "gal  " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " L" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Impgal" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ft" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " m" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "bbl     " & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "in " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cm" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mm" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " s      " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "h " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "d                        ", "cSt" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cP" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "uMho " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "%" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "V" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "pH" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "g" & Global.Microsoft.VisualBasic.ChrW(9) & "     ", "kg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "Met Ton" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "lb" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "STon" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "LTon" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "mS/cm" & Global.Microsoft.VisualBasic.ChrW(9) & " ", "uS/cm", "N" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Nm" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "g/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "g/h" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "kg/s" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/min", "kg/h", "kg/d", "Met Ton/min", "Met Ton/h", "Met Ton/d", "lb/s" & Global.Microsoft.VisualBasic.ChrW(9), "lb/min", "lb/h", "lb/d", "STon/min", "STon/h", "STon/d", "LTon/h", "LTon/d", "datherm", "SGU", "g/Cucm", "kg/Cum", "lb/gal", "lb/Cuft", "g/mL", "kg/L", "g/L", "lb/Cuin", "STon/Cutd", "degTwad", "degBrix", "degBaum hv", "degBaum lt", "degAPI", "% sol-wt", "% sol-vol", "degBall", "proof/vol", "proof/mass", "bush", "Cuyd", "Cuft", "Cuin", "in/s", "in/min", "ft/min", "deg/s", "rev/s", "rpm", "m/h", "NmlCum/h", "NmlL/h", "StdCuft/min", "bbl(liq)", "Cuft/hr", "Cum/min", "bbl/s", "bbl/m", "bbl/h", "bbl/d", "gal/h", "impgal/s", "L/h", "ppm", "Mcal/h", "Mj/h", "Btu/h", "deg", "rad", "inH2O @ 60°C", "ug/L", "ug/Cum", "%Cs", "Vol%", "% Stm Quad", "ft.in 16", "Cuft/Lb", "pF", "mL/L", "uL/L", "% plato", "% LEL", "Mcal", "KO", "MJ", "Btu", "NmlCum", "Nm/L", "StdCuft", "ppb", "gal/d", "hL", "MPa", "inH2O @ 4°C", "mmH2O @ 4°C", "Not Used", "None", "UnKnown", "Spcl", "uV", "", "", ""})
        Me.CboPVUnits.Location = New System.Drawing.Point(493, 6)
        Me.CboPVUnits.Name = "CboPVUnits"
        Me.CboPVUnits.Size = New System.Drawing.Size(142, 23)
        Me.CboPVUnits.TabIndex = 333
        '
        'DataGridChannel
        '
        Me.DataGridChannel.AllowUserToAddRows = False
        Me.DataGridChannel.AllowUserToDeleteRows = False
        Me.DataGridChannel.AllowUserToResizeColumns = False
        Me.DataGridChannel.AllowUserToResizeRows = False
        Me.DataGridChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridChannel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridChannel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridChannel.Location = New System.Drawing.Point(666, -2)
        Me.DataGridChannel.Name = "DataGridChannel"
        Me.DataGridChannel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridChannel.Size = New System.Drawing.Size(260, 218)
        Me.DataGridChannel.TabIndex = 338
        '
        'PanelTempWizard
        '
        Me.PanelTempWizard.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelTempWizard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegRunit)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegFunits)
        Me.PanelTempWizard.Controls.Add(Me.Label39)
        Me.PanelTempWizard.Controls.Add(Me.Label11)
        Me.PanelTempWizard.Controls.Add(Me.DegC2K)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegR)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegF)
        Me.PanelTempWizard.Controls.Add(Me.LblTempWizard)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegC)
        Me.PanelTempWizard.Location = New System.Drawing.Point(3, 154)
        Me.PanelTempWizard.Name = "PanelTempWizard"
        Me.PanelTempWizard.Size = New System.Drawing.Size(632, 62)
        Me.PanelTempWizard.TabIndex = 337
        '
        'DegC2DegRunit
        '
        Me.DegC2DegRunit.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegRunit.Location = New System.Drawing.Point(514, 37)
        Me.DegC2DegRunit.Name = "DegC2DegRunit"
        Me.DegC2DegRunit.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegRunit.TabIndex = 347
        Me.DegC2DegRunit.Text = "°R"
        Me.DegC2DegRunit.UseVisualStyleBackColor = True
        '
        'DegC2DegFunits
        '
        Me.DegC2DegFunits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegFunits.Location = New System.Drawing.Point(470, 37)
        Me.DegC2DegFunits.Name = "DegC2DegFunits"
        Me.DegC2DegFunits.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegFunits.TabIndex = 346
        Me.DegC2DegFunits.Text = "°F"
        Me.DegC2DegFunits.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(386, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(198, 16)
        Me.Label39.TabIndex = 344
        Me.Label39.Text = "Temperature Difference Scales:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(277, 16)
        Me.Label11.TabIndex = 343
        Me.Label11.Text = "Pre Process to Process Variable Conversion:"
        '
        'DegC2K
        '
        Me.DegC2K.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2K.Location = New System.Drawing.Point(131, 37)
        Me.DegC2K.Name = "DegC2K"
        Me.DegC2K.Size = New System.Drawing.Size(38, 20)
        Me.DegC2K.TabIndex = 342
        Me.DegC2K.Text = "K"
        Me.DegC2K.UseVisualStyleBackColor = True
        '
        'DegC2DegR
        '
        Me.DegC2DegR.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegR.Location = New System.Drawing.Point(175, 37)
        Me.DegC2DegR.Name = "DegC2DegR"
        Me.DegC2DegR.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegR.TabIndex = 341
        Me.DegC2DegR.Text = "°R"
        Me.DegC2DegR.UseVisualStyleBackColor = True
        '
        'DegC2DegF
        '
        Me.DegC2DegF.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegF.Location = New System.Drawing.Point(87, 37)
        Me.DegC2DegF.Name = "DegC2DegF"
        Me.DegC2DegF.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegF.TabIndex = 340
        Me.DegC2DegF.Text = "°F"
        Me.DegC2DegF.UseVisualStyleBackColor = True
        '
        'LblTempWizard
        '
        Me.LblTempWizard.AutoSize = True
        Me.LblTempWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTempWizard.ForeColor = System.Drawing.Color.Black
        Me.LblTempWizard.Location = New System.Drawing.Point(4, 4)
        Me.LblTempWizard.Name = "LblTempWizard"
        Me.LblTempWizard.Size = New System.Drawing.Size(203, 16)
        Me.LblTempWizard.TabIndex = 339
        Me.LblTempWizard.Text = "Temperature Range Wizard:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DegC2DegC
        '
        Me.DegC2DegC.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegC.Location = New System.Drawing.Point(42, 37)
        Me.DegC2DegC.Name = "DegC2DegC"
        Me.DegC2DegC.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegC.TabIndex = 339
        Me.DegC2DegC.Text = "°C "
        Me.DegC2DegC.UseVisualStyleBackColor = True
        '
        'Output
        '
        Me.Output.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Output.Controls.Add(Me.Panel10)
        Me.Output.Controls.Add(Me.Panel4)
        Me.Output.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output.Location = New System.Drawing.Point(4, 28)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(946, 229)
        Me.Output.TabIndex = 2
        Me.Output.Text = "mA Output "
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Panel_Loop_output)
        Me.Panel10.Controls.Add(Me.Label28)
        Me.Panel10.Location = New System.Drawing.Point(352, 6)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(582, 210)
        Me.Panel10.TabIndex = 358
        '
        'Panel_Loop_output
        '
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Range)
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Preset)
        Me.Panel_Loop_output.Location = New System.Drawing.Point(10, 32)
        Me.Panel_Loop_output.Name = "Panel_Loop_output"
        Me.Panel_Loop_output.Size = New System.Drawing.Size(555, 169)
        Me.Panel_Loop_output.TabIndex = 368
        '
        'Panel_Loop_Range
        '
        Me.Panel_Loop_Range.Controls.Add(Me.CheckBoxNamur43)
        Me.Panel_Loop_Range.Controls.Add(Me.Label1)
        Me.Panel_Loop_Range.Controls.Add(Me.Label38)
        Me.Panel_Loop_Range.Controls.Add(Me.MinLoopCurrent)
        Me.Panel_Loop_Range.Controls.Add(Me.Label14)
        Me.Panel_Loop_Range.Controls.Add(Me.Label19)
        Me.Panel_Loop_Range.Controls.Add(Me.MaxLoopCurrent)
        Me.Panel_Loop_Range.Location = New System.Drawing.Point(8, 41)
        Me.Panel_Loop_Range.Name = "Panel_Loop_Range"
        Me.Panel_Loop_Range.Size = New System.Drawing.Size(544, 103)
        Me.Panel_Loop_Range.TabIndex = 368
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(284, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 16)
        Me.Label1.TabIndex = 372
        Me.Label1.Text = "Burnout Values"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(193, 20)
        Me.Label38.TabIndex = 347
        Me.Label38.Text = "Output Current Limits (mA):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MinLoopCurrent
        '
        Me.MinLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinLoopCurrent.DecimalPlaces = 3
        Me.MinLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MinLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MinLoopCurrent.Location = New System.Drawing.Point(44, 32)
        Me.MinLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinLoopCurrent.Maximum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.MinLoopCurrent.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.MinLoopCurrent.Name = "MinLoopCurrent"
        Me.MinLoopCurrent.Size = New System.Drawing.Size(70, 22)
        Me.MinLoopCurrent.TabIndex = 346
        Me.MinLoopCurrent.Value = New Decimal(New Integer() {35, 0, 0, 65536})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(3, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 16)
        Me.Label14.TabIndex = 350
        Me.Label14.Text = "Low:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(157, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 16)
        Me.Label19.TabIndex = 352
        Me.Label19.Text = "High:"
        '
        'MaxLoopCurrent
        '
        Me.MaxLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaxLoopCurrent.DecimalPlaces = 3
        Me.MaxLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MaxLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MaxLoopCurrent.Location = New System.Drawing.Point(202, 32)
        Me.MaxLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxLoopCurrent.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.MaxLoopCurrent.Minimum = New Decimal(New Integer() {200, 0, 0, 65536})
        Me.MaxLoopCurrent.Name = "MaxLoopCurrent"
        Me.MaxLoopCurrent.Size = New System.Drawing.Size(75, 22)
        Me.MaxLoopCurrent.TabIndex = 351
        Me.MaxLoopCurrent.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'Panel_Loop_Preset
        '
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputValue)
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputcheckBox)
        Me.Panel_Loop_Preset.Location = New System.Drawing.Point(8, 3)
        Me.Panel_Loop_Preset.Name = "Panel_Loop_Preset"
        Me.Panel_Loop_Preset.Size = New System.Drawing.Size(519, 32)
        Me.Panel_Loop_Preset.TabIndex = 356
        '
        'PresetOutputValue
        '
        Me.PresetOutputValue.BackColor = System.Drawing.Color.White
        Me.PresetOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetOutputValue.DecimalPlaces = 3
        Me.PresetOutputValue.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputValue.ForeColor = System.Drawing.Color.Green
        Me.PresetOutputValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetOutputValue.Location = New System.Drawing.Point(375, 4)
        Me.PresetOutputValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PresetOutputValue.Maximum = New Decimal(New Integer() {215, 0, 0, 65536})
        Me.PresetOutputValue.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.PresetOutputValue.Name = "PresetOutputValue"
        Me.PresetOutputValue.Size = New System.Drawing.Size(75, 22)
        Me.PresetOutputValue.TabIndex = 334
        Me.PresetOutputValue.Value = New Decimal(New Integer() {120, 0, 0, 65536})
        '
        'PresetOutputcheckBox
        '
        Me.PresetOutputcheckBox.AutoSize = True
        Me.PresetOutputcheckBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputcheckBox.Location = New System.Drawing.Point(6, 5)
        Me.PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        Me.PresetOutputcheckBox.Size = New System.Drawing.Size(307, 20)
        Me.PresetOutputcheckBox.TabIndex = 335
        Me.PresetOutputcheckBox.Text = "Fixed loop mA  (Note Resets on power up)"
        Me.PresetOutputcheckBox.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(16, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(323, 20)
        Me.Label28.TabIndex = 357
        Me.Label28.Text = "(4 to 20) mA Signal:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.TextboxTag)
        Me.Panel4.Controls.Add(Me.Label81)
        Me.Panel4.Controls.Add(Me.Label69)
        Me.Panel4.Controls.Add(Me.filter)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.PVLow)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PVHigh)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.lblPV_Out_Range_Units)
        Me.Panel4.Location = New System.Drawing.Point(16, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(330, 210)
        Me.Panel4.TabIndex = 357
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(222, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 365
        Me.Label10.Text = "Seconds"
        '
        'TextboxTag
        '
        Me.TextboxTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxTag.Location = New System.Drawing.Point(116, 177)
        Me.TextboxTag.MaxLength = 8
        Me.TextboxTag.Name = "TextboxTag"
        Me.TextboxTag.Size = New System.Drawing.Size(192, 21)
        Me.TextboxTag.TabIndex = 364
        Me.TextboxTag.Text = "???"
        Me.TextboxTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(10, 179)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(100, 20)
        Me.Label81.TabIndex = 363
        Me.Label81.Text = "Tag Number:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(10, 89)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(203, 16)
        Me.Label69.TabIndex = 356
        Me.Label69.Text = "Range for (4 to 20) mA span:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'filter
        '
        Me.filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.filter.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filter.ForeColor = System.Drawing.Color.Red
        Me.filter.Location = New System.Drawing.Point(115, 29)
        Me.filter.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(101, 22)
        Me.filter.TabIndex = 354
        Me.filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(8, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(298, 20)
        Me.Label17.TabIndex = 355
        Me.Label17.Text = "Damping Profile Out (Process Variable):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PVLow
        '
        Me.PVLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVLow.DecimalPlaces = 1
        Me.PVLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVLow.ForeColor = System.Drawing.Color.Crimson
        Me.PVLow.Location = New System.Drawing.Point(116, 115)
        Me.PVLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVLow.Name = "PVLow"
        Me.PVLow.Size = New System.Drawing.Size(101, 22)
        Me.PVLow.TabIndex = 340
        Me.PVLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PVLow.Value = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(10, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 16)
        Me.Label9.TabIndex = 353
        Me.Label9.Text = "High (20 mA):"
        '
        'PVHigh
        '
        Me.PVHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVHigh.DecimalPlaces = 1
        Me.PVHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVHigh.ForeColor = System.Drawing.Color.Crimson
        Me.PVHigh.Location = New System.Drawing.Point(116, 143)
        Me.PVHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVHigh.Name = "PVHigh"
        Me.PVHigh.Size = New System.Drawing.Size(101, 22)
        Me.PVHigh.TabIndex = 341
        Me.PVHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PVHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label37.Location = New System.Drawing.Point(10, 117)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(79, 16)
        Me.Label37.TabIndex = 339
        Me.Label37.Text = "Low  (4 mA):"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(242, 20)
        Me.Label12.TabIndex = 338
        Me.Label12.Text = "Output (Process Variable) Units:"
        '
        'lblPV_Out_Range_Units
        '
        Me.lblPV_Out_Range_Units.AutoSize = True
        Me.lblPV_Out_Range_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPV_Out_Range_Units.ForeColor = System.Drawing.Color.Black
        Me.lblPV_Out_Range_Units.Location = New System.Drawing.Point(243, 57)
        Me.lblPV_Out_Range_Units.Name = "lblPV_Out_Range_Units"
        Me.lblPV_Out_Range_Units.Size = New System.Drawing.Size(21, 16)
        Me.lblPV_Out_Range_Units.TabIndex = 345
        Me.lblPV_Out_Range_Units.Text = "°C"
        '
        'Diagnostics
        '
        Me.Diagnostics.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Diagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Diagnostics.Controls.Add(Me.Panel17)
        Me.Diagnostics.Location = New System.Drawing.Point(4, 28)
        Me.Diagnostics.Name = "Diagnostics"
        Me.Diagnostics.Size = New System.Drawing.Size(946, 229)
        Me.Diagnostics.TabIndex = 8
        Me.Diagnostics.Text = "Diagnostics"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.SaveAllDataToPC)
        Me.Panel17.Controls.Add(Me.LblCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetOperationData)
        Me.Panel17.Controls.Add(Me.Label86)
        Me.Panel17.Controls.Add(Me.txtCalBy)
        Me.Panel17.Controls.Add(Me.Label85)
        Me.Panel17.Controls.Add(Me.txtCalCertNumber)
        Me.Panel17.Controls.Add(Me.Label83)
        Me.Panel17.Controls.Add(Me.Label84)
        Me.Panel17.Controls.Add(Me.lblHistoryUnits)
        Me.Panel17.Controls.Add(Me.Label76)
        Me.Panel17.Controls.Add(Me.Label75)
        Me.Panel17.Controls.Add(Me.TxtMaxPV)
        Me.Panel17.Controls.Add(Me.TxtMinPV)
        Me.Panel17.Controls.Add(Me.TxtOperationTime)
        Me.Panel17.Controls.Add(Me.Label73)
        Me.Panel17.Controls.Add(Me.Label72)
        Me.Panel17.Controls.Add(Me.Label71)
        Me.Panel17.Controls.Add(Me.TxtTotalOperationTime)
        Me.Panel17.Controls.Add(Me.ButtonReadHistory)
        Me.Panel17.Controls.Add(Me.Panel32)
        Me.Panel17.Location = New System.Drawing.Point(8, 3)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(927, 221)
        Me.Panel17.TabIndex = 346
        '
        'SaveAllDataToPC
        '
        Me.SaveAllDataToPC.BackColor = System.Drawing.SystemColors.Control
        Me.SaveAllDataToPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAllDataToPC.Location = New System.Drawing.Point(813, 154)
        Me.SaveAllDataToPC.Name = "SaveAllDataToPC"
        Me.SaveAllDataToPC.Size = New System.Drawing.Size(105, 58)
        Me.SaveAllDataToPC.TabIndex = 390
        Me.SaveAllDataToPC.Text = "Save Transducer Data to File"
        Me.SaveAllDataToPC.UseVisualStyleBackColor = False
        '
        'LblCalDate
        '
        Me.LblCalDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LblCalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCalDate.ForeColor = System.Drawing.Color.Black
        Me.LblCalDate.Location = New System.Drawing.Point(79, 154)
        Me.LblCalDate.Name = "LblCalDate"
        Me.LblCalDate.ReadOnly = True
        Me.LblCalDate.Size = New System.Drawing.Size(127, 22)
        Me.LblCalDate.TabIndex = 389
        Me.LblCalDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonResetCalDate
        '
        Me.ButtonResetCalDate.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonResetCalDate.Location = New System.Drawing.Point(578, 154)
        Me.ButtonResetCalDate.Name = "ButtonResetCalDate"
        Me.ButtonResetCalDate.Size = New System.Drawing.Size(105, 58)
        Me.ButtonResetCalDate.TabIndex = 388
        Me.ButtonResetCalDate.Text = " Set Calibaration Data"
        Me.ButtonResetCalDate.UseVisualStyleBackColor = False
        '
        'ButtonResetOperationData
        '
        Me.ButtonResetOperationData.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetOperationData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonResetOperationData.Location = New System.Drawing.Point(695, 3)
        Me.ButtonResetOperationData.Name = "ButtonResetOperationData"
        Me.ButtonResetOperationData.Size = New System.Drawing.Size(223, 28)
        Me.ButtonResetOperationData.TabIndex = 387
        Me.ButtonResetOperationData.Text = "Reset Max / Min"
        Me.ButtonResetOperationData.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(2, 107)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(108, 20)
        Me.Label86.TabIndex = 386
        Me.Label86.Text = "Calibaration:"
        '
        'txtCalBy
        '
        Me.txtCalBy.BackColor = System.Drawing.Color.White
        Me.txtCalBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalBy.ForeColor = System.Drawing.Color.Black
        Me.txtCalBy.Location = New System.Drawing.Point(363, 190)
        Me.txtCalBy.MaxLength = 16
        Me.txtCalBy.Name = "txtCalBy"
        Me.txtCalBy.Size = New System.Drawing.Size(200, 22)
        Me.txtCalBy.TabIndex = 385
        Me.txtCalBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(255, 192)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(102, 20)
        Me.Label85.TabIndex = 384
        Me.Label85.Text = "Calibrated By:"
        '
        'txtCalCertNumber
        '
        Me.txtCalCertNumber.BackColor = System.Drawing.Color.White
        Me.txtCalCertNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalCertNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCalCertNumber.Location = New System.Drawing.Point(363, 154)
        Me.txtCalCertNumber.MaxLength = 16
        Me.txtCalCertNumber.Name = "txtCalCertNumber"
        Me.txtCalCertNumber.Size = New System.Drawing.Size(200, 22)
        Me.txtCalCertNumber.TabIndex = 383
        Me.txtCalCertNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(247, 156)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(110, 20)
        Me.Label83.TabIndex = 382
        Me.Label83.Text = "Cal Cert Number:"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(2, 156)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(64, 20)
        Me.Label84.TabIndex = 380
        Me.Label84.Text = "Cal Date:"
        '
        'lblHistoryUnits
        '
        Me.lblHistoryUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblHistoryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryUnits.ForeColor = System.Drawing.Color.Black
        Me.lblHistoryUnits.Location = New System.Drawing.Point(746, 37)
        Me.lblHistoryUnits.Name = "lblHistoryUnits"
        Me.lblHistoryUnits.Size = New System.Drawing.Size(172, 20)
        Me.lblHistoryUnits.TabIndex = 356
        Me.lblHistoryUnits.Text = "Units   °C"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(32, 37)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(187, 20)
        Me.Label76.TabIndex = 355
        Me.Label76.Text = "Min Process Variable Value:"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(391, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(187, 20)
        Me.Label75.TabIndex = 354
        Me.Label75.Text = "Max Process Variable Value:"
        '
        'TxtMaxPV
        '
        Me.TxtMaxPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMaxPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaxPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMaxPV.Location = New System.Drawing.Point(588, 35)
        Me.TxtMaxPV.Name = "TxtMaxPV"
        Me.TxtMaxPV.ReadOnly = True
        Me.TxtMaxPV.Size = New System.Drawing.Size(152, 22)
        Me.TxtMaxPV.TabIndex = 353
        Me.TxtMaxPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMinPV
        '
        Me.TxtMinPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMinPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMinPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMinPV.Location = New System.Drawing.Point(225, 35)
        Me.TxtMinPV.Name = "TxtMinPV"
        Me.TxtMinPV.ReadOnly = True
        Me.TxtMinPV.Size = New System.Drawing.Size(143, 22)
        Me.TxtMinPV.TabIndex = 352
        Me.TxtMinPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtOperationTime
        '
        Me.TxtOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtOperationTime.Location = New System.Drawing.Point(225, 123)
        Me.TxtOperationTime.Name = "TxtOperationTime"
        Me.TxtOperationTime.ReadOnly = True
        Me.TxtOperationTime.Size = New System.Drawing.Size(511, 22)
        Me.TxtOperationTime.TabIndex = 349
        Me.TxtOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(2, 127)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(204, 20)
        Me.Label73.TabIndex = 348
        Me.Label73.Text = "Operation Time from Calibration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(2, 75)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(220, 20)
        Me.Label72.TabIndex = 347
        Me.Label72.Text = "Operation Time from Manufacture:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(2, 9)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(146, 20)
        Me.Label71.TabIndex = 346
        Me.Label71.Text = "Operation Data:"
        '
        'TxtTotalOperationTime
        '
        Me.TxtTotalOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtTotalOperationTime.Location = New System.Drawing.Point(225, 73)
        Me.TxtTotalOperationTime.Name = "TxtTotalOperationTime"
        Me.TxtTotalOperationTime.ReadOnly = True
        Me.TxtTotalOperationTime.Size = New System.Drawing.Size(511, 22)
        Me.TxtTotalOperationTime.TabIndex = 344
        Me.TxtTotalOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonReadHistory
        '
        Me.ButtonReadHistory.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonReadHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReadHistory.Location = New System.Drawing.Point(695, 154)
        Me.ButtonReadHistory.Name = "ButtonReadHistory"
        Me.ButtonReadHistory.Size = New System.Drawing.Size(105, 58)
        Me.ButtonReadHistory.TabIndex = 345
        Me.ButtonReadHistory.Text = "Refresh "
        Me.ButtonReadHistory.UseVisualStyleBackColor = False
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel32.Location = New System.Drawing.Point(231, 149)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(576, 67)
        Me.Panel32.TabIndex = 392
        '
        'DataLog
        '
        Me.DataLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataLog.Controls.Add(Me.Panel14)
        Me.DataLog.Location = New System.Drawing.Point(4, 28)
        Me.DataLog.Name = "DataLog"
        Me.DataLog.Size = New System.Drawing.Size(946, 229)
        Me.DataLog.TabIndex = 9
        Me.DataLog.Text = "Diagnostics Log"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.CboDataLogRate)
        Me.Panel14.Controls.Add(Me.Label70)
        Me.Panel14.Controls.Add(Me.ClearLoggedData)
        Me.Panel14.Controls.Add(Me.Label68)
        Me.Panel14.Controls.Add(Me.DataGrid)
        Me.Panel14.Controls.Add(Me.ButtonReadLog)
        Me.Panel14.Location = New System.Drawing.Point(4, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(935, 219)
        Me.Panel14.TabIndex = 345
        '
        'CboDataLogRate
        '
        Me.CboDataLogRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDataLogRate.FormattingEnabled = True
        Me.CboDataLogRate.Items.AddRange(New Object() {"5 Seconds", "15 Seconds", "30 Seconds", "1 Min", "2 Min", "5 Min", "10 Min", "20 Min", "30 Min", "60 Min"})
        Me.CboDataLogRate.Location = New System.Drawing.Point(530, 6)
        Me.CboDataLogRate.Name = "CboDataLogRate"
        Me.CboDataLogRate.Size = New System.Drawing.Size(141, 24)
        Me.CboDataLogRate.TabIndex = 346
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(6, 9)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(256, 20)
        Me.Label70.TabIndex = 344
        Me.Label70.Text = "Diagnostics Log:"
        '
        'ClearLoggedData
        '
        Me.ClearLoggedData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearLoggedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearLoggedData.Location = New System.Drawing.Point(699, 5)
        Me.ClearLoggedData.Name = "ClearLoggedData"
        Me.ClearLoggedData.Size = New System.Drawing.Size(115, 25)
        Me.ClearLoggedData.TabIndex = 342
        Me.ClearLoggedData.Text = "Start New Log"
        Me.ClearLoggedData.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(446, 9)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(78, 20)
        Me.Label68.TabIndex = 343
        Me.Label68.Text = "Log Rate:"
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        Me.DataGrid.AllowUserToResizeColumns = False
        Me.DataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid.CausesValidation = False
        Me.DataGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGrid.Location = New System.Drawing.Point(6, 36)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGrid.Size = New System.Drawing.Size(921, 143)
        Me.DataGrid.TabIndex = 1
        '
        'ButtonReadLog
        '
        Me.ButtonReadLog.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonReadLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReadLog.Location = New System.Drawing.Point(836, 5)
        Me.ButtonReadLog.Name = "ButtonReadLog"
        Me.ButtonReadLog.Size = New System.Drawing.Size(91, 25)
        Me.ButtonReadLog.TabIndex = 341
        Me.ButtonReadLog.Text = "Read Log"
        Me.ButtonReadLog.UseVisualStyleBackColor = False
        '
        'PanelCal
        '
        Me.PanelCal.BackColor = System.Drawing.Color.White
        Me.PanelCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCal.Controls.Add(Me.ResetCal)
        Me.PanelCal.Controls.Add(Me.LoadCal)
        Me.PanelCal.Controls.Add(Me.SaveCal)
        Me.PanelCal.Controls.Add(Me.Panel6)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(8, 466)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(946, 191)
        Me.PanelCal.TabIndex = 292
        '
        'ResetCal
        '
        Me.ResetCal.BackColor = System.Drawing.Color.LemonChiffon
        Me.ResetCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCal.ForeColor = System.Drawing.Color.Black
        Me.ResetCal.Location = New System.Drawing.Point(537, 95)
        Me.ResetCal.Name = "ResetCal"
        Me.ResetCal.Size = New System.Drawing.Size(104, 25)
        Me.ResetCal.TabIndex = 268
        Me.ResetCal.Text = "Reset Cal"
        Me.ResetCal.UseVisualStyleBackColor = False
        '
        'LoadCal
        '
        Me.LoadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.LoadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCal.ForeColor = System.Drawing.Color.Black
        Me.LoadCal.Location = New System.Drawing.Point(740, 95)
        Me.LoadCal.Name = "LoadCal"
        Me.LoadCal.Size = New System.Drawing.Size(85, 25)
        Me.LoadCal.TabIndex = 238
        Me.LoadCal.Text = "Load Cal"
        Me.LoadCal.UseVisualStyleBackColor = False
        '
        'SaveCal
        '
        Me.SaveCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SaveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveCal.ForeColor = System.Drawing.Color.Black
        Me.SaveCal.Location = New System.Drawing.Point(646, 93)
        Me.SaveCal.Name = "SaveCal"
        Me.SaveCal.Size = New System.Drawing.Size(85, 25)
        Me.SaveCal.TabIndex = 237
        Me.SaveCal.Text = "Save Cal"
        Me.SaveCal.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label66)
        Me.Panel6.Controls.Add(Me.lbl_raw_TC_mV)
        Me.Panel6.Controls.Add(Me.Label65)
        Me.Panel6.Controls.Add(Me.lbl_raw_sw)
        Me.Panel6.Controls.Add(Me.Label64)
        Me.Panel6.Controls.Add(Me.ExitCal)
        Me.Panel6.Controls.Add(Me.lbl_raw_ohms)
        Me.Panel6.Controls.Add(Me.Label63)
        Me.Panel6.Controls.Add(Me.lbl_raw_mV)
        Me.Panel6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(241, 149)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(693, 33)
        Me.Panel6.TabIndex = 236
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(3, 8)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 16)
        Me.Label66.TabIndex = 263
        Me.Label66.Text = "mV A"
        '
        'lbl_raw_TC_mV
        '
        Me.lbl_raw_TC_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_TC_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_TC_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_TC_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_TC_mV.Location = New System.Drawing.Point(49, 4)
        Me.lbl_raw_TC_mV.Name = "lbl_raw_TC_mV"
        Me.lbl_raw_TC_mV.ReadOnly = True
        Me.lbl_raw_TC_mV.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_TC_mV.TabIndex = 262
        Me.lbl_raw_TC_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(306, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(47, 16)
        Me.Label65.TabIndex = 261
        Me.Label65.Text = "Ohms"
        '
        'lbl_raw_sw
        '
        Me.lbl_raw_sw.BackColor = System.Drawing.Color.White
        Me.lbl_raw_sw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_sw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_sw.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_sw.Location = New System.Drawing.Point(498, 4)
        Me.lbl_raw_sw.Name = "lbl_raw_sw"
        Me.lbl_raw_sw.ReadOnly = True
        Me.lbl_raw_sw.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_sw.TabIndex = 260
        Me.lbl_raw_sw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(148, 8)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 16)
        Me.Label64.TabIndex = 259
        Me.Label64.Text = " mV B"
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(597, 3)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(85, 25)
        Me.ExitCal.TabIndex = 235
        Me.ExitCal.Text = "Exit"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'lbl_raw_ohms
        '
        Me.lbl_raw_ohms.BackColor = System.Drawing.Color.LavenderBlush
        Me.lbl_raw_ohms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_ohms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_ohms.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_ohms.Location = New System.Drawing.Point(354, 4)
        Me.lbl_raw_ohms.Name = "lbl_raw_ohms"
        Me.lbl_raw_ohms.ReadOnly = True
        Me.lbl_raw_ohms.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_ohms.TabIndex = 258
        Me.lbl_raw_ohms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(456, 8)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 16)
        Me.Label63.TabIndex = 222
        Me.Label63.Text = "S W"
        '
        'lbl_raw_mV
        '
        Me.lbl_raw_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_mV.Location = New System.Drawing.Point(202, 4)
        Me.lbl_raw_mV.Name = "lbl_raw_mV"
        Me.lbl_raw_mV.ReadOnly = True
        Me.lbl_raw_mV.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_mV.TabIndex = 257
        Me.lbl_raw_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.txtCalSample_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset0_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal20_0mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal4_0mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(535, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(400, 87)
        Me.Panel9.TabIndex = 231
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 222
        Me.Label2.Text = "Output"
        '
        'txtCalSample_1
        '
        Me.txtCalSample_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalSample_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_1.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample_1.Location = New System.Drawing.Point(112, 32)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(94, 23)
        Me.txtCalSample_1.TabIndex = 151
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(16, 51)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20.0mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset0_5mA_1
        '
        Me.ButtonPreset0_5mA_1.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonPreset0_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_5mA_1.Location = New System.Drawing.Point(16, 21)
        Me.ButtonPreset0_5mA_1.Name = "ButtonPreset0_5mA_1"
        Me.ButtonPreset0_5mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonPreset0_5mA_1.TabIndex = 220
        Me.ButtonPreset0_5mA_1.Text = "SET4.0mA"
        Me.ButtonPreset0_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(314, 51)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_0_5mA_1
        '
        Me.TxtCalData_0_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_5mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(314, 21)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.ReadOnly = True
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCalData_0_5mA_1.TabIndex = 147
        '
        'ButtonCal20_0mA_1
        '
        Me.ButtonCal20_0mA_1.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonCal20_0mA_1.Location = New System.Drawing.Point(219, 49)
        Me.ButtonCal20_0mA_1.Name = "ButtonCal20_0mA_1"
        Me.ButtonCal20_0mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonCal20_0mA_1.TabIndex = 144
        Me.ButtonCal20_0mA_1.Text = "20.0mA CAL"
        Me.ButtonCal20_0mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4_0mA_1
        '
        Me.ButtonCal4_0mA_1.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonCal4_0mA_1.Location = New System.Drawing.Point(219, 19)
        Me.ButtonCal4_0mA_1.Name = "ButtonCal4_0mA_1"
        Me.ButtonCal4_0mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonCal4_0mA_1.TabIndex = 143
        Me.ButtonCal4_0mA_1.Text = "4.0 mA CAL"
        Me.ButtonCal4_0mA_1.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(740, 123)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(192, 24)
        Me.ButtonFactoryReset.TabIndex = 232
        Me.ButtonFactoryReset.Text = "Reset Config to factory default"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.TxtCal1000mV_B)
        Me.Panel7.Controls.Add(Me.TxtCal1000mV_A)
        Me.Panel7.Controls.Add(Me.ButtonCal1000mV)
        Me.Panel7.Controls.Add(Me.txtCal_200mV_B)
        Me.Panel7.Controls.Add(Me.txtcal_0mV_B)
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal0m_A)
        Me.Panel7.Controls.Add(Me.textCal200mV_A)
        Me.Panel7.Controls.Add(Me.ButtonCal200mV)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.textCal10000R)
        Me.Panel7.Controls.Add(Me.textCal2000R)
        Me.Panel7.Controls.Add(Me.textCal500R)
        Me.Panel7.Controls.Add(Me.textCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCal10000R)
        Me.Panel7.Controls.Add(Me.ButtonCal2000R)
        Me.Panel7.Controls.Add(Me.ButtonCal500R)
        Me.Panel7.Controls.Add(Me.ButtonCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCalmV)
        Me.Panel7.Controls.Add(Me.ButtonCalResistance)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(525, 137)
        Me.Panel7.TabIndex = 233
        '
        'TxtCal1000mV_B
        '
        Me.TxtCal1000mV_B.BackColor = System.Drawing.Color.White
        Me.TxtCal1000mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCal1000mV_B.Location = New System.Drawing.Point(167, 111)
        Me.TxtCal1000mV_B.Name = "TxtCal1000mV_B"
        Me.TxtCal1000mV_B.Size = New System.Drawing.Size(70, 20)
        Me.TxtCal1000mV_B.TabIndex = 129
        '
        'TxtCal1000mV_A
        '
        Me.TxtCal1000mV_A.BackColor = System.Drawing.Color.White
        Me.TxtCal1000mV_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCal1000mV_A.Location = New System.Drawing.Point(167, 90)
        Me.TxtCal1000mV_A.Name = "TxtCal1000mV_A"
        Me.TxtCal1000mV_A.Size = New System.Drawing.Size(70, 20)
        Me.TxtCal1000mV_A.TabIndex = 128
        '
        'ButtonCal1000mV
        '
        Me.ButtonCal1000mV.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ButtonCal1000mV.Location = New System.Drawing.Point(85, 90)
        Me.ButtonCal1000mV.Name = "ButtonCal1000mV"
        Me.ButtonCal1000mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal1000mV.TabIndex = 127
        Me.ButtonCal1000mV.Text = "1000mV"
        Me.ButtonCal1000mV.UseVisualStyleBackColor = False
        '
        'txtCal_200mV_B
        '
        Me.txtCal_200mV_B.BackColor = System.Drawing.Color.White
        Me.txtCal_200mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal_200mV_B.Location = New System.Drawing.Point(167, 66)
        Me.txtCal_200mV_B.Name = "txtCal_200mV_B"
        Me.txtCal_200mV_B.Size = New System.Drawing.Size(70, 20)
        Me.txtCal_200mV_B.TabIndex = 126
        '
        'txtcal_0mV_B
        '
        Me.txtcal_0mV_B.BackColor = System.Drawing.Color.White
        Me.txtcal_0mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcal_0mV_B.Location = New System.Drawing.Point(167, 23)
        Me.txtcal_0mV_B.Name = "txtcal_0mV_B"
        Me.txtcal_0mV_B.Size = New System.Drawing.Size(70, 20)
        Me.txtcal_0mV_B.TabIndex = 125
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.LightCyan
        Me.ButtonCal0mV.Location = New System.Drawing.Point(86, 0)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0m_A
        '
        Me.txtCal0m_A.BackColor = System.Drawing.Color.White
        Me.txtCal0m_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal0m_A.Location = New System.Drawing.Point(167, 2)
        Me.txtCal0m_A.Name = "txtCal0m_A"
        Me.txtCal0m_A.Size = New System.Drawing.Size(70, 20)
        Me.txtCal0m_A.TabIndex = 123
        '
        'textCal200mV_A
        '
        Me.textCal200mV_A.BackColor = System.Drawing.Color.White
        Me.textCal200mV_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal200mV_A.Location = New System.Drawing.Point(167, 45)
        Me.textCal200mV_A.Name = "textCal200mV_A"
        Me.textCal200mV_A.Size = New System.Drawing.Size(70, 20)
        Me.textCal200mV_A.TabIndex = 122
        '
        'ButtonCal200mV
        '
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonCal200mV.Location = New System.Drawing.Point(85, 45)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal200mV.TabIndex = 121
        Me.ButtonCal200mV.Text = "200mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "Input "
        '
        'textCal10000R
        '
        Me.textCal10000R.BackColor = System.Drawing.Color.White
        Me.textCal10000R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal10000R.Location = New System.Drawing.Point(441, 94)
        Me.textCal10000R.Name = "textCal10000R"
        Me.textCal10000R.ReadOnly = True
        Me.textCal10000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal10000R.TabIndex = 119
        '
        'textCal2000R
        '
        Me.textCal2000R.BackColor = System.Drawing.Color.White
        Me.textCal2000R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal2000R.Location = New System.Drawing.Point(441, 64)
        Me.textCal2000R.Name = "textCal2000R"
        Me.textCal2000R.ReadOnly = True
        Me.textCal2000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal2000R.TabIndex = 118
        '
        'textCal500R
        '
        Me.textCal500R.BackColor = System.Drawing.Color.White
        Me.textCal500R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal500R.Location = New System.Drawing.Point(441, 34)
        Me.textCal500R.Name = "textCal500R"
        Me.textCal500R.ReadOnly = True
        Me.textCal500R.Size = New System.Drawing.Size(70, 20)
        Me.textCal500R.TabIndex = 117
        '
        'textCal50R
        '
        Me.textCal50R.BackColor = System.Drawing.Color.White
        Me.textCal50R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal50R.Location = New System.Drawing.Point(441, 6)
        Me.textCal50R.Name = "textCal50R"
        Me.textCal50R.ReadOnly = True
        Me.textCal50R.Size = New System.Drawing.Size(70, 20)
        Me.textCal50R.TabIndex = 116
        '
        'ButtonCal10000R
        '
        Me.ButtonCal10000R.BackColor = System.Drawing.Color.MediumVioletRed
        Me.ButtonCal10000R.Location = New System.Drawing.Point(347, 92)
        Me.ButtonCal10000R.Name = "ButtonCal10000R"
        Me.ButtonCal10000R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal10000R.TabIndex = 115
        Me.ButtonCal10000R.Text = "10000R"
        Me.ButtonCal10000R.UseVisualStyleBackColor = False
        '
        'ButtonCal2000R
        '
        Me.ButtonCal2000R.BackColor = System.Drawing.Color.PaleVioletRed
        Me.ButtonCal2000R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal2000R.Location = New System.Drawing.Point(347, 62)
        Me.ButtonCal2000R.Name = "ButtonCal2000R"
        Me.ButtonCal2000R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal2000R.TabIndex = 114
        Me.ButtonCal2000R.Text = "2000R"
        Me.ButtonCal2000R.UseVisualStyleBackColor = False
        '
        'ButtonCal500R
        '
        Me.ButtonCal500R.BackColor = System.Drawing.Color.Pink
        Me.ButtonCal500R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal500R.Location = New System.Drawing.Point(348, 32)
        Me.ButtonCal500R.Name = "ButtonCal500R"
        Me.ButtonCal500R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal500R.TabIndex = 113
        Me.ButtonCal500R.Text = "500R"
        Me.ButtonCal500R.UseVisualStyleBackColor = False
        '
        'ButtonCal50R
        '
        Me.ButtonCal50R.BackColor = System.Drawing.Color.LavenderBlush
        Me.ButtonCal50R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50R.Location = New System.Drawing.Point(348, 4)
        Me.ButtonCal50R.Name = "ButtonCal50R"
        Me.ButtonCal50R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal50R.TabIndex = 112
        Me.ButtonCal50R.Text = "50R"
        Me.ButtonCal50R.UseVisualStyleBackColor = False
        '
        'ButtonCalmV
        '
        Me.ButtonCalmV.BackColor = System.Drawing.Color.Azure
        Me.ButtonCalmV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalmV.Location = New System.Drawing.Point(3, 23)
        Me.ButtonCalmV.Name = "ButtonCalmV"
        Me.ButtonCalmV.Size = New System.Drawing.Size(76, 61)
        Me.ButtonCalmV.TabIndex = 111
        Me.ButtonCalmV.Text = "SET  mV CAL MODE"
        Me.ButtonCalmV.UseVisualStyleBackColor = False
        '
        'ButtonCalResistance
        '
        Me.ButtonCalResistance.BackColor = System.Drawing.Color.LavenderBlush
        Me.ButtonCalResistance.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalResistance.Location = New System.Drawing.Point(255, 21)
        Me.ButtonCalResistance.Name = "ButtonCalResistance"
        Me.ButtonCalResistance.Size = New System.Drawing.Size(88, 63)
        Me.ButtonCalResistance.TabIndex = 110
        Me.ButtonCalResistance.Text = "SET RESISTANCE CAL MODE"
        Me.ButtonCalResistance.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.ForeColor = System.Drawing.Color.Black
        Me.cmdReadCal.Location = New System.Drawing.Point(839, 93)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(85, 25)
        Me.cmdReadCal.TabIndex = 230
        Me.cmdReadCal.Text = "Read Cal"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.ReadLiveData, Me.ToolStripSeparator9, Me.ButtonPlusSeconds, Me.lblAutoReadSeconds, Me.ButtonMiniusSeconds, Me.ButtonAutoRead, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.Help, Me.Warning, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(964, 26)
        Me.ToolStrip1.TabIndex = 291
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome s" & _
    "creen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configurat" & _
    "ion to device."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retriev" & _
    "e configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current" & _
    " configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a conf" & _
    "iguration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 26)
        '
        'ReadLiveData
        '
        Me.ReadLiveData.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ReadLiveData.Enabled = False
        Me.ReadLiveData.Image = My.Resources.Resources.teacherreading
        Me.ReadLiveData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadLiveData.Name = "ReadLiveData"
        Me.ReadLiveData.Size = New System.Drawing.Size(23, 23)
        Me.ReadLiveData.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process da" & _
    "ta from device."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 26)
        '
        'ButtonPlusSeconds
        '
        Me.ButtonPlusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonPlusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonPlusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonPlusSeconds.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPlusSeconds.Image = CType(resources.GetObject("ButtonPlusSeconds.Image"), System.Drawing.Image)
        Me.ButtonPlusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonPlusSeconds.Name = "ButtonPlusSeconds"
        Me.ButtonPlusSeconds.Size = New System.Drawing.Size(24, 23)
        Me.ButtonPlusSeconds.Text = "+"
        '
        'lblAutoReadSeconds
        '
        Me.lblAutoReadSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblAutoReadSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAutoReadSeconds.Name = "lblAutoReadSeconds"
        Me.lblAutoReadSeconds.Size = New System.Drawing.Size(64, 23)
        Me.lblAutoReadSeconds.Text = "0 Seconds"
        '
        'ButtonMiniusSeconds
        '
        Me.ButtonMiniusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonMiniusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonMiniusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonMiniusSeconds.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMiniusSeconds.Image = CType(resources.GetObject("ButtonMiniusSeconds.Image"), System.Drawing.Image)
        Me.ButtonMiniusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonMiniusSeconds.Name = "ButtonMiniusSeconds"
        Me.ButtonMiniusSeconds.Size = New System.Drawing.Size(23, 23)
        Me.ButtonMiniusSeconds.Text = "-"
        '
        'ButtonAutoRead
        '
        Me.ButtonAutoRead.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonAutoRead.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonAutoRead.Image = My.Resources.Resources.player4
        Me.ButtonAutoRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonAutoRead.Name = "ButtonAutoRead"
        Me.ButtonAutoRead.Size = New System.Drawing.Size(85, 23)
        Me.ButtonAutoRead.Text = "Auto Read"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(32, 23)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily sav" & _
    "e the configuration."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load tempor" & _
    "arily saved configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 26)
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 23)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF doc" & _
    "ument which contains the instructions."
        Me.Help.Visible = False
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.White
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = My.Resources.Resources.synchronization5_red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 23)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is o" & _
    "ut of sync."
        Me.Warning.Visible = False
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.BackColor = System.Drawing.SystemColors.Control
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 23)
        Me.Calibration.Text = "CAL"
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
        'ReadRefreshTimer
        '
        Me.ReadRefreshTimer.Interval = 500
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'DataSet2
        '
        Me.DataSet2.DataSetName = "NewDataSet"
        '
        'CheckBoxNamur43
        '
        Me.CheckBoxNamur43.AutoSize = True
        Me.CheckBoxNamur43.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNamur43.Location = New System.Drawing.Point(430, 30)
        Me.CheckBoxNamur43.Name = "CheckBoxNamur43"
        Me.CheckBoxNamur43.Size = New System.Drawing.Size(89, 20)
        Me.CheckBoxNamur43.TabIndex = 380
        Me.CheckBoxNamur43.Text = "Namur 43"
        Me.CheckBoxNamur43.UseVisualStyleBackColor = True
        '
        'VALNOTRA1615
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(964, 669)
        Me.Controls.Add(Me.Panel_USB_Connected_Data)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "VALNOTRA1615"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1615"
        Me.Panel_USB_Connected_Data.ResumeLayout(False)
        Me.PanelLiveData.ResumeLayout(False)
        Me.PanelLiveData.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.Sensor.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.Setpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorConfig.ResumeLayout(False)
        Me.PanelSensorConfig.PerformLayout()
        CType(Me.SensorA_Fail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_sensor_b.ResumeLayout(False)
        Me.Panel_sensor_b.PerformLayout()
        CType(Me.SensorB_fail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorSelect.ResumeLayout(False)
        Me.PanelSensorSelect.PerformLayout()
        Me.Panel_TC_Select.ResumeLayout(False)
        Me.Panel_TC_Select.PerformLayout()
        CType(Me.FixedCJ_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Res_wires.ResumeLayout(False)
        Me.Panel_Res_wires.PerformLayout()
        Me.Panel_RTD_Ohms_Select.ResumeLayout(False)
        Me.Panel_RTD_Ohms_Select.PerformLayout()
        Me.ProcessScaling.ResumeLayout(False)
        Me.PanelProfile.ResumeLayout(False)
        Me.PanelProfile.PerformLayout()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelScaling.ResumeLayout(False)
        Me.PanelScaling.PerformLayout()
        CType(Me.ProfileInHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileInLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTempWizard.ResumeLayout(False)
        Me.PanelTempWizard.PerformLayout()
        Me.Output.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel_Loop_output.ResumeLayout(False)
        Me.Panel_Loop_Range.ResumeLayout(False)
        Me.Panel_Loop_Range.PerformLayout()
        CType(Me.MinLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Loop_Preset.ResumeLayout(False)
        Me.Panel_Loop_Preset.PerformLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Diagnostics.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.DataLog.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
