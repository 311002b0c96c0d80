Partial Class DM650PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650PM))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Display_Temp = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.ReadDate = New System.Windows.Forms.Label()
        Me.Temperature = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ReadTime = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ClearLogData = New System.Windows.Forms.Button()
        Me.Relay = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.SyncClock = New System.Windows.Forms.Button()
        Me.Display_PV = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Pressure = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PressureCount = New System.Windows.Forms.Label()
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
        Me.ToolStripButtonDownloadConfig = New System.Windows.Forms.ToolStripButton()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonDisplayTest = New System.Windows.Forms.Button()
        Me.temperature_count = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TX_Range = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TX_Cal = New System.Windows.Forms.TextBox()
        Me.PressureTxType = New System.Windows.Forms.TextBox()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Transducer = New System.Windows.Forms.TabPage()
        Me.PresetInput = New System.Windows.Forms.CheckBox()
        Me.PanelPresetPressure = New System.Windows.Forms.Panel()
        Me.ButtonSetPreset = New System.Windows.Forms.Button()
        Me.PresetValue = New System.Windows.Forms.NumericUpDown()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.PanelCorrect = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Import_Correction = New System.Windows.Forms.Button()
        Me.Export_Correction = New System.Windows.Forms.Button()
        Me.ActiveSamplePanel = New System.Windows.Forms.Panel()
        Me.RawPressure = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ConverterBarPressure = New System.Windows.Forms.NumericUpDown()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ConvertPsiPressure = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CalSample = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NumberCalPoint = New System.Windows.Forms.NumericUpDown()
        Me.PanelSignalSet = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblPressureRangeBarHi = New System.Windows.Forms.Label()
        Me.UserCorrection = New System.Windows.Forms.CheckBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.lblPressureRangeBarlo = New System.Windows.Forms.Label()
        Me.LblGaugeAbsolute = New System.Windows.Forms.Label()
        Me.Sensor = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ProcessPanel = New System.Windows.Forms.Panel()
        Me.Panel_area = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.sq_in = New System.Windows.Forms.NumericUpDown()
        Me.sq_m = New System.Windows.Forms.NumericUpDown()
        Me.sq_cm = New System.Windows.Forms.NumericUpDown()
        Me.sq_mm = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LabelWorkingRangeForDisplay = New System.Windows.Forms.Label()
        Me.PanelNullDigits = New System.Windows.Forms.Panel()
        Me.ComboBoxNullDigits = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DisplayRange = New System.Windows.Forms.Label()
        Me.panelUserSetScale = New System.Windows.Forms.Panel()
        Me.PanelSegments = New System.Windows.Forms.Panel()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.segments = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SetX_Y = New System.Windows.Forms.CheckBox()
        Me.hiScaleBar = New System.Windows.Forms.TextBox()
        Me.loScaleBar = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.PV_units = New System.Windows.Forms.TextBox()
        Me.High_display = New System.Windows.Forms.NumericUpDown()
        Me.lo_display = New System.Windows.Forms.NumericUpDown()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboSelectUnits = New System.Windows.Forms.ComboBox()
        Me.cboDecimalPlaces = New System.Windows.Forms.ComboBox()
        Me.PanelstdDisplayRange = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.stdPressure_units = New System.Windows.Forms.TextBox()
        Me.range_type = New System.Windows.Forms.Label()
        Me.max_unit_pressure = New System.Windows.Forms.TextBox()
        Me.min_unit_pressure = New System.Windows.Forms.TextBox()
        Me.DataGridProfile = New System.Windows.Forms.DataGridView()
        Me.RelaySelect = New System.Windows.Forms.TabPage()
        Me.LabelRly1Dia = New System.Windows.Forms.Label()
        Me.LabelRlyKeyDia = New System.Windows.Forms.Label()
        Me.PictureBoxRly1Dia = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRlyKeyDia = New System.Windows.Forms.PictureBox()
        Me.ButtonConDiagram = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panelrelay = New System.Windows.Forms.Panel()
        Me.Relay_title = New System.Windows.Forms.TextBox()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.lblDeadBandA = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.SetPoint = New System.Windows.Forms.NumericUpDown()
        Me.HighBand = New System.Windows.Forms.NumericUpDown()
        Me.lblOut1ProcessUnits = New System.Windows.Forms.Label()
        Me.DeadBand = New System.Windows.Forms.NumericUpDown()
        Me.LowBand = New System.Windows.Forms.NumericUpDown()
        Me.cboRelay_Action = New System.Windows.Forms.ComboBox()
        Me.DisplayOptions = New System.Windows.Forms.TabPage()
        Me.pnlDisplayOptions = New System.Windows.Forms.Panel()
        Me.displayVariable = New System.Windows.Forms.ComboBox()
        Me.UpdateRate = New System.Windows.Forms.ComboBox()
        Me.temperatureunits = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelLedOptions = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BatteryAlert = New System.Windows.Forms.CheckBox()
        Me.TripAlert = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.AdvancedModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.AlertMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelDisplayMenu = New System.Windows.Forms.Label()
        Me.ResetRangesButton = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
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
        Me.ComboBoxrelaymessage_off_A = New System.Windows.Forms.ComboBox()
        Me.ComboBoxrelaymessage_on_A = New System.Windows.Forms.ComboBox()
        Me.labelMessage11Off = New System.Windows.Forms.Label()
        Me.labelMessage11On = New System.Windows.Forms.Label()
        Me.lblRelayMessage = New System.Windows.Forms.Label()
        Me.TextBoxSensorError = New System.Windows.Forms.TextBox()
        Me.TextBoxMsgDisplay = New System.Windows.Forms.TextBox()
        Me.LabelNumber0 = New System.Windows.Forms.Label()
        Me.LabelMessageHeader = New System.Windows.Forms.Label()
        Me.LabelNumberHeader = New System.Windows.Forms.Label()
        Me.TextBoxTimeDateNow = New System.Windows.Forms.TextBox()
        Me.LabelNumber10 = New System.Windows.Forms.Label()
        Me.LabelNumber9 = New System.Windows.Forms.Label()
        Me.LabelNumber8 = New System.Windows.Forms.Label()
        Me.TextBoxmessage6 = New System.Windows.Forms.TextBox()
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
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlLatLong = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LinkLabelViewOnMaps = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelLongLatSite = New System.Windows.Forms.LinkLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ButtonGetCoordianates = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonWriteCoordianates = New System.Windows.Forms.Button()
        Me.TextBoxLongitude = New System.Windows.Forms.TextBox()
        Me.TextBoxLatitude = New System.Windows.Forms.TextBox()
        Me.PanelAndroidPasskey = New System.Windows.Forms.Panel()
        Me.SetPassKeyButton = New System.Windows.Forms.Button()
        Me.ReadID = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NumericUpDownPassword4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPassword1 = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PanelTagContact = New System.Windows.Forms.Panel()
        Me.SetTagContactButton = New System.Windows.Forms.Button()
        Me.ReadTagButton = New System.Windows.Forms.Button()
        Me.Tag_No = New System.Windows.Forms.TextBox()
        Me.Contact = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.PanelMinMax = New System.Windows.Forms.Panel()
        Me.ReadSetup = New System.Windows.Forms.Button()
        Me.LabelMaximumDeviceReading = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.clrMaxMin = New System.Windows.Forms.Button()
        Me.LabelMinDeviceReading = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Transducer.SuspendLayout()
        Me.PanelPresetPressure.SuspendLayout()
        CType(Me.PresetValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCorrect.SuspendLayout()
        Me.ActiveSamplePanel.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.ConverterBarPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConvertPsiPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSignalSet.SuspendLayout()
        Me.Sensor.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.ProcessPanel.SuspendLayout()
        Me.Panel_area.SuspendLayout()
        CType(Me.sq_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_cm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sq_mm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNullDigits.SuspendLayout()
        Me.panelUserSetScale.SuspendLayout()
        Me.PanelSegments.SuspendLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.High_display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lo_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelstdDisplayRange.SuspendLayout()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RelaySelect.SuspendLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrelay.SuspendLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayOptions.SuspendLayout()
        Me.pnlDisplayOptions.SuspendLayout()
        Me.PanelLedOptions.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.RangedTablePanel.SuspendLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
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
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Display_Temp)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label103)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Temperature)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.ClearLogData)
        Me.Panel3.Controls.Add(Me.Relay)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SyncClock)
        Me.Panel3.Controls.Add(Me.Display_PV)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Pressure)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(958, 51)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(159, 458)
        Me.Panel3.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 18)
        Me.Label2.TabIndex = 414
        Me.Label2.Text = "Display Temp :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Display_Temp
        '
        Me.Display_Temp.BackColor = System.Drawing.Color.White
        Me.Display_Temp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_Temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Temp.ForeColor = System.Drawing.Color.Blue
        Me.Display_Temp.Location = New System.Drawing.Point(9, 178)
        Me.Display_Temp.Name = "Display_Temp"
        Me.Display_Temp.Size = New System.Drawing.Size(139, 25)
        Me.Display_Temp.TabIndex = 413
        Me.Display_Temp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.CausesValidation = False
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(2, 314)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 18)
        Me.Label19.TabIndex = 410
        Me.Label19.Text = "Date :"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(2, 54)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(136, 18)
        Me.Label103.TabIndex = 412
        Me.Label103.Text = "Tx Temperature :"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(9, 334)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(139, 25)
        Me.ReadDate.TabIndex = 409
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Temperature
        '
        Me.Temperature.BackColor = System.Drawing.Color.White
        Me.Temperature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temperature.ForeColor = System.Drawing.Color.Black
        Me.Temperature.Location = New System.Drawing.Point(9, 74)
        Me.Temperature.Name = "Temperature"
        Me.Temperature.Size = New System.Drawing.Size(139, 25)
        Me.Temperature.TabIndex = 411
        Me.Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(2, 262)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 18)
        Me.Label21.TabIndex = 408
        Me.Label21.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(9, 282)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(139, 25)
        Me.ReadTime.TabIndex = 407
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label67.Location = New System.Drawing.Point(144, 5)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(0, 18)
        Me.Label67.TabIndex = 409
        '
        'ClearLogData
        '
        Me.ClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ClearLogData.Location = New System.Drawing.Point(8, 382)
        Me.ClearLogData.Name = "ClearLogData"
        Me.ClearLogData.Size = New System.Drawing.Size(140, 27)
        Me.ClearLogData.TabIndex = 402
        Me.ClearLogData.Text = "Clear Log Data"
        Me.ClearLogData.UseVisualStyleBackColor = False
        '
        'Relay
        '
        Me.Relay.BackColor = System.Drawing.Color.White
        Me.Relay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relay.ForeColor = System.Drawing.Color.Blue
        Me.Relay.Location = New System.Drawing.Point(9, 230)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(139, 25)
        Me.Relay.TabIndex = 399
        Me.Relay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(2, 210)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SyncClock
        '
        Me.SyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.SyncClock.Location = New System.Drawing.Point(7, 418)
        Me.SyncClock.Name = "SyncClock"
        Me.SyncClock.Size = New System.Drawing.Size(141, 27)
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
        Me.Display_PV.Location = New System.Drawing.Point(9, 126)
        Me.Display_PV.Name = "Display_PV"
        Me.Display_PV.Size = New System.Drawing.Size(139, 25)
        Me.Display_PV.TabIndex = 153
        Me.Display_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(146, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Display Pressure :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pressure
        '
        Me.Pressure.BackColor = System.Drawing.Color.White
        Me.Pressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pressure.ForeColor = System.Drawing.Color.Black
        Me.Pressure.Location = New System.Drawing.Point(9, 22)
        Me.Pressure.Name = "Pressure"
        Me.Pressure.Size = New System.Drawing.Size(139, 25)
        Me.Pressure.TabIndex = 149
        Me.Pressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Tx  Pressure :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PressureCount
        '
        Me.PressureCount.BackColor = System.Drawing.Color.White
        Me.PressureCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PressureCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PressureCount.ForeColor = System.Drawing.Color.Black
        Me.PressureCount.Location = New System.Drawing.Point(417, 5)
        Me.PressureCount.Name = "PressureCount"
        Me.PressureCount.Size = New System.Drawing.Size(101, 25)
        Me.PressureCount.TabIndex = 146
        Me.PressureCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(271, 9)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad, Me.ToolStripButtonDownloadConfig})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1122, 25)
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
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configura" & _
    "tion."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily save" & _
    "d configuration."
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
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configu" & _
    "ration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file" & _
    " into the editor."
        '
        'ToolStripButtonDownloadConfig
        '
        Me.ToolStripButtonDownloadConfig.BackColor = System.Drawing.Color.Red
        Me.ToolStripButtonDownloadConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonDownloadConfig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonDownloadConfig.Image = CType(resources.GetObject("ToolStripButtonDownloadConfig.Image"), System.Drawing.Image)
        Me.ToolStripButtonDownloadConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDownloadConfig.Name = "ToolStripButtonDownloadConfig"
        Me.ToolStripButtonDownloadConfig.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripButtonDownloadConfig.Text = "Device Connected - READ?"
        Me.ToolStripButtonDownloadConfig.Visible = False
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(4, 514)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1113, 95)
        Me.PanelCal.TabIndex = 193
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ButtonDisplayTest)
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
        Me.Panel7.Location = New System.Drawing.Point(4, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(854, 86)
        Me.Panel7.TabIndex = 241
        '
        'ButtonDisplayTest
        '
        Me.ButtonDisplayTest.BackColor = System.Drawing.Color.Orchid
        Me.ButtonDisplayTest.Location = New System.Drawing.Point(695, 9)
        Me.ButtonDisplayTest.Name = "ButtonDisplayTest"
        Me.ButtonDisplayTest.Size = New System.Drawing.Size(122, 26)
        Me.ButtonDisplayTest.TabIndex = 269
        Me.ButtonDisplayTest.Text = "Display Test"
        Me.ButtonDisplayTest.UseVisualStyleBackColor = False
        '
        'temperature_count
        '
        Me.temperature_count.BackColor = System.Drawing.Color.White
        Me.temperature_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.temperature_count.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temperature_count.ForeColor = System.Drawing.Color.Black
        Me.temperature_count.Location = New System.Drawing.Point(417, 41)
        Me.temperature_count.Name = "temperature_count"
        Me.temperature_count.Size = New System.Drawing.Size(101, 25)
        Me.temperature_count.TabIndex = 258
        Me.temperature_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label80.Location = New System.Drawing.Point(271, 45)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(140, 21)
        Me.Label80.TabIndex = 257
        Me.Label80.Text = "Temperature Count"
        '
        'TX_Range
        '
        Me.TX_Range.BackColor = System.Drawing.Color.White
        Me.TX_Range.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Range.Location = New System.Drawing.Point(82, 55)
        Me.TX_Range.Name = "TX_Range"
        Me.TX_Range.ReadOnly = True
        Me.TX_Range.Size = New System.Drawing.Size(169, 21)
        Me.TX_Range.TabIndex = 256
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label72.Location = New System.Drawing.Point(9, 53)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(67, 21)
        Me.Label72.TabIndex = 255
        Me.Label72.Text = "Range"
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label71.Location = New System.Drawing.Point(9, 29)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(67, 21)
        Me.Label71.TabIndex = 254
        Me.Label71.Text = "Cal Date"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label69.Location = New System.Drawing.Point(7, 5)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 21)
        Me.Label69.TabIndex = 253
        Me.Label69.Text = "Tx Type"
        '
        'TX_Cal
        '
        Me.TX_Cal.BackColor = System.Drawing.Color.White
        Me.TX_Cal.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Cal.Location = New System.Drawing.Point(82, 29)
        Me.TX_Cal.Name = "TX_Cal"
        Me.TX_Cal.ReadOnly = True
        Me.TX_Cal.Size = New System.Drawing.Size(169, 21)
        Me.TX_Cal.TabIndex = 117
        '
        'PressureTxType
        '
        Me.PressureTxType.BackColor = System.Drawing.Color.White
        Me.PressureTxType.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PressureTxType.Location = New System.Drawing.Point(82, 3)
        Me.PressureTxType.Name = "PressureTxType"
        Me.PressureTxType.ReadOnly = True
        Me.PressureTxType.Size = New System.Drawing.Size(169, 21)
        Me.PressureTxType.TabIndex = 116
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(864, 0)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(82, 24)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "Reset"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(864, 49)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(82, 22)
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
        Me.TabControl1.Controls.Add(Me.Transducer)
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.RelaySelect)
        Me.TabControl1.Controls.Add(Me.DisplayOptions)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(951, 484)
        Me.TabControl1.TabIndex = 194
        '
        'Transducer
        '
        Me.Transducer.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Transducer.Controls.Add(Me.PresetInput)
        Me.Transducer.Controls.Add(Me.PanelPresetPressure)
        Me.Transducer.Controls.Add(Me.PanelCorrect)
        Me.Transducer.Controls.Add(Me.PanelSignalSet)
        Me.Transducer.Location = New System.Drawing.Point(4, 25)
        Me.Transducer.Name = "Transducer"
        Me.Transducer.Size = New System.Drawing.Size(943, 455)
        Me.Transducer.TabIndex = 6
        Me.Transducer.Text = "Transducer Options"
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(37, 381)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(123, 20)
        Me.PresetInput.TabIndex = 442
        Me.PresetInput.Text = "Preset Pressure"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PanelPresetPressure
        '
        Me.PanelPresetPressure.Controls.Add(Me.ButtonSetPreset)
        Me.PanelPresetPressure.Controls.Add(Me.PresetValue)
        Me.PanelPresetPressure.Controls.Add(Me.Label88)
        Me.PanelPresetPressure.Location = New System.Drawing.Point(25, 407)
        Me.PanelPresetPressure.Name = "PanelPresetPressure"
        Me.PanelPresetPressure.Size = New System.Drawing.Size(494, 40)
        Me.PanelPresetPressure.TabIndex = 441
        '
        'ButtonSetPreset
        '
        Me.ButtonSetPreset.Location = New System.Drawing.Point(387, 5)
        Me.ButtonSetPreset.Name = "ButtonSetPreset"
        Me.ButtonSetPreset.Size = New System.Drawing.Size(79, 24)
        Me.ButtonSetPreset.TabIndex = 446
        Me.ButtonSetPreset.Text = "Update"
        Me.ButtonSetPreset.UseVisualStyleBackColor = True
        '
        'PresetValue
        '
        Me.PresetValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetValue.DecimalPlaces = 3
        Me.PresetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetValue.ForeColor = System.Drawing.Color.Blue
        Me.PresetValue.Location = New System.Drawing.Point(245, 5)
        Me.PresetValue.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.PresetValue.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.PresetValue.Name = "PresetValue"
        Me.PresetValue.Size = New System.Drawing.Size(128, 24)
        Me.PresetValue.TabIndex = 436
        Me.PresetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(11, 9)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(229, 16)
        Me.Label88.TabIndex = 429
        Me.Label88.Text = "Preset Transducer Signal (bar) :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PanelCorrect
        '
        Me.PanelCorrect.BackColor = System.Drawing.Color.Transparent
        Me.PanelCorrect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCorrect.Controls.Add(Me.Label5)
        Me.PanelCorrect.Controls.Add(Me.Import_Correction)
        Me.PanelCorrect.Controls.Add(Me.Export_Correction)
        Me.PanelCorrect.Controls.Add(Me.ActiveSamplePanel)
        Me.PanelCorrect.Controls.Add(Me.Panel13)
        Me.PanelCorrect.Controls.Add(Me.Label14)
        Me.PanelCorrect.Controls.Add(Me.CalSample)
        Me.PanelCorrect.Controls.Add(Me.Grid)
        Me.PanelCorrect.Controls.Add(Me.Label36)
        Me.PanelCorrect.Controls.Add(Me.NumberCalPoint)
        Me.PanelCorrect.Location = New System.Drawing.Point(13, 93)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
